Imports System.IO
Imports System.Runtime.Serialization
Imports System.Drawing.Drawing2D

<Serializable()> _
Partial Public Class cRelationship

    Private mID As String
    Private mGUID As Guid
    Private mIsDriving As Boolean
    Private mDrawn As Boolean

    Private mPredecessorID As Long
    Private mPredecessorGUID As Guid
    Private mSuccessorID As Long
    Private mSuccessorGUID As Guid
    Private mRelationshipType As DalreliaGeneral.eRelationType
    Private mRelationshipLag As Long
    Private mRelationshipLagProgress As Integer
    ''' <summary>
    ''' Long.MinValue means that no zero-slack lag has been stored; the properties then derive it
    ''' from the lag.
    ''' </summary>
    Private mEarlyStartLagDays As Long = Long.MinValue
    Private mLateStartLagDays As Long = Long.MinValue

    ''' <summary>
    ''' These hold the task references at run time. During serialization they are swapped into the
    ''' NonSerialized fields that follow.
    ''' </summary>
    Private mPredecessor As cTask
    <NonSerialized()> Private tPredecessor As cTask
    Private mSuccessor As cTask
    <NonSerialized()> Private tSuccessor As cTask
    <NonSerialized()> Private mPredBand As cBand
    <NonSerialized()> Private mSuccBand As cBand
    Private mPredBandNo As Long
    Private mSuccBandNo As Long
    Private mLinkStartOk As Boolean

    Private mRelationshipKey As String

    Private mModifiedByUser As Boolean

    <NonSerialized()> Private mLinkYStartPixels As Int32
    <NonSerialized()> Private mLinkYEndPixels As Int32
    Private mLinkLineDisplayed As Boolean
    ''' <summary>
    ''' Offsets are kept in inches so they survive resolution changes. The pixel values are
    ''' recomputed from them.
    ''' </summary>
    Private mUserXOffsetInches As Single
    Private mUserXOffsetPixels As Single
    <NonSerialized()> Private mUserXHandle As Rectangle
    <NonSerialized()> Private mUserXHandleSelected As Boolean

    Private mUserStartXOffsetInches As Single
    Private mUserStartXOffsetPixels As Single
    <NonSerialized()> Private mUserStartXHandle As Rectangle
    <NonSerialized()> Private mUserStartXHandleSelected As Boolean

    Private mUserEndXOffsetInches As Single
    Private mUserEndXOffsetPixels As Single
    <NonSerialized()> Private mUserEndXHandle As Rectangle
    <NonSerialized()> Private mUserEndXHandleSelected As Boolean
    <NonSerialized()> Private mArrowPoints() As PointF
    <NonSerialized()> Private mArrowHandle As Rectangle
    <NonSerialized()> Private mArrowHandleLeft As Int32

    Private mUserMidPtYOffsetInches As Single
    Private mUserMidPtYOffsetPixels As Single
    Private mUserOffsets As Boolean
    <NonSerialized()> Private mUserMidPtYHandle As Rectangle
    <NonSerialized()> Private mUserMidPtYHandleSelected As Boolean

    <NonSerialized()> Private mLinkMidPtYPixels As Int32
    <NonSerialized()> Private mLinkMidPtYInches As Single
    <NonSerialized()> Private mUserMidPtYPixels As Int32
    <NonSerialized()> Private mUserMidPtYInches As Int32

    <NonSerialized()> Private StartY As Single
    <NonSerialized()> Private StopY As Single
    <NonSerialized()> Private MidPt As Int32
    <NonSerialized()> Private mDeltaY As Int32  'absolute value of (stopy-starty)

    <NonSerialized()> Private mSelected As Boolean
    <NonSerialized()> Private mSelectionZones As List(Of Rectangle)
    <NonSerialized()> Private mLinkSuccessorHandle As Rectangle
    <NonSerialized()> Private mLinkSuccessorHandleSelected As Boolean

    <NonSerialized()> Private mLinkPredecessorHandle As Rectangle
    <NonSerialized()> Private mLinkPredecessorHandleSelected As Boolean
    <NonSerialized()> Private mLinkPredecessorHandleYstart As Int32
    <NonSerialized()> Private bDoNotDrawPredHandle As Boolean

    <NonSerialized()> Private mLinkLineUserMidPtYHandleYstart As Int32
    <NonSerialized()> Private mXChamfer As Int32
    <NonSerialized()> Private mStartYChamfer As Int32
    <NonSerialized()> Private mEndYChamfer As Int32
    Private mLinkColor As Color
    <NonSerialized()> Private mMaxY As Int32
    <NonSerialized()> Private mMinY As Int32
    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mProjSpan As cProjectSpan 'Project Calendar
    Private mChartLinkFreeSlackThreshold As Int32 'displays links with freeslack less the or = to LinkFreeSlackThreshold in a different color
    <NonSerialized()> Private bCriticalLink As Boolean

    <NonSerialized()> Private MyLinkPen As Pen
    <NonSerialized()> Private MyLinkBrush As SolidBrush
    <NonSerialized()> Private MyLinkHandlePen As Pen
    <NonSerialized()> Private MyLinkPenOffset As Pen
    ''' <summary>
    ''' Shared drawing settings for every link. Changing one affects all links on their next draw.
    ''' </summary>
    <NonSerialized()> Public Shared sSelectionZoneOffset As Int32
    <NonSerialized()> Public Shared sSelectionZoneOffsetHalf As Int32
    <NonSerialized()> Public Shared sTriHeight As Int32
    <NonSerialized()> Public Shared sHighlightSelectedTaskLinks As Boolean
    <NonSerialized()> Public Shared sPenLinkLine As Pen
    <NonSerialized()> Public Shared sBrushLinkLine As SolidBrush
    <NonSerialized()> Public Shared sPenLinkHandle As Pen
    <NonSerialized()> Public Shared sPenLinkLineOffset As Pen
    <NonSerialized()> Public Shared sPenLinkSelected As Pen
    <NonSerialized()> Public Shared sBrushLinkSelected As SolidBrush
    <NonSerialized()> Public Shared sPenLinkHandleSelected As Pen
    <NonSerialized()> Public Shared sPenLinkPredecessor As Pen
    <NonSerialized()> Public Shared sPenLinkSuccessor As Pen
    <NonSerialized()> Public Shared sPenLinkCritical As Pen
    <NonSerialized()> Public Shared sLinkLineHandleSizePixels As Int32
    <NonSerialized()> Public Shared sLinkLineHandleHalfSizePixels As Int32
    <NonSerialized()> Public Shared sLinkLineHandle2xSizePixels As Int32
    <NonSerialized()> Public Shared sLinkLineArrowSizePixels As Single
    <NonSerialized()> Public Shared sLinkLineArrow2xSizePixels As Single
    <NonSerialized()> Public Shared sLinkOffsetFromTaskBottomPixels As Int32
    <NonSerialized()> Public Shared sLinkOffsetFromTaskTopPixels As Int32
    <NonSerialized()> Public Shared sLinkLineUpOverOffsetPixels As Int32
    <NonSerialized()> Public Shared sLinkLineChamferEnable As Boolean
    <NonSerialized()> Public Shared sLinkLineChamferSizePixels As Int32

    ''' <summary>
    ''' Before serializing, the task references are moved into NonSerialized holders and only their
    ''' IDs are written. This keeps whole task objects out of the link's stream. OnSerialized puts
    ''' the references back, so the two handlers must always run as a pair.
    ''' </summary>
    <OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext)
        If mPredecessor IsNot Nothing Then
            mPredecessorID = mPredecessor.ID
            tPredecessor = mPredecessor
            mPredecessor = Nothing
        Else
            ' Assigning Nothing to a Long stores 0. ResetCollectionsAfterLoad only looks up a task
            ' when the ID is greater than 0, so a link saved without a task comes back without
            ' one.
            mPredecessorID = Nothing
            tPredecessor = Nothing
        End If
        If mSuccessor IsNot Nothing Then
            mSuccessorID = mSuccessor.ID
            tSuccessor = mSuccessor
            mSuccessor = Nothing
        Else
            mSuccessorID = Nothing
            tSuccessor = Nothing
        End If
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnSerializing Link:" & mID.ToString & " UserXOffset:" & mUserXOffsetPixels.ToString & " UserYOffset:" & mUserMidPtYPixels.ToString)
    End Sub

    <OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext)
        mPredecessor = tPredecessor
        tPredecessor = Nothing
        mSuccessor = tSuccessor
        tSuccessor = Nothing
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnSerialized Link:" & mID.ToString)
    End Sub
    <OnDeserializing()> _
    Private Sub OnDeserializing(context As StreamingContext)
        mProject = CasProj
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserializing Link")
    End Sub
    <OnDeserialized()> _
    Private Sub OnDeserialized(context As StreamingContext)
        ' If nothing has set the screen resolution yet, 96 DPI is assumed, which gives 96/72 =
        ' 1.333 pixels per point. The offset pixel values depend on these.
        If sPixelsXPerInch = 0.0 Then
            sPixelsXPerInch = 96.0
            sPixelsYPerInch = 96.0
            sPixelsXPerPoint = sPixelsXPerInch / 72.0
            sPixelsYPerPoint = sPixelsYPerInch / 72.0
        End If
        mSelected = False
        mSelectionZones = New List(Of Rectangle)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserialized Link:" & mID.ToString & " UserXOffset:" & mUserXOffsetPixels.ToString & " UserYOffset:" & mUserMidPtYPixels.ToString)
    End Sub
    ''' <summary>
    ''' Writes the link in a fixed binary layout: a leading byte 13, then the fields in this exact
    ''' order and width, then the Int32 1012 as a closing marker. A reader must consume the same
    ''' sequence. Any field added, removed or reordered here has to be matched on the read side.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Dim vResults As Boolean
        Dim vBF As BinaryWriter
        Dim vGUIDarray() As Byte
        Try
            vBF = pBF
            With vBF
                ' The leading byte and the closing Int32 frame the record. A reader can check both
                ' to confirm it stayed aligned with the stream.
                .Write(CByte(eRecordType.recLink))
                .Write(mID) 'string
                .Write(mPredecessorID)
                .Write(mSuccessorID)
                ' The relation type is written as a 4-byte Int32, not as the enum's own width.
                .Write(CInt(mRelationshipType))
                .Write(mRelationshipLag) 'long
                .Write(mUserXOffsetInches)
                .Write(mUserXOffsetPixels)
                .Write(mUserStartXOffsetInches)
                .Write(mUserStartXOffsetPixels)
                .Write(mUserEndXOffsetInches)
                .Write(mUserEndXOffsetPixels)
                .Write(mUserMidPtYOffsetInches)
                .Write(mUserMidPtYOffsetPixels)
                .Write(mUserOffsets)
                .Write(mLinkColor.ToArgb) 'integer version of color
                .Write(mChartLinkFreeSlackThreshold)

                ' The link mid point is written from fields that are NonSerialized for the
                ' formatter, so this binary format carries values that the serializer does not.
                .Write(mLinkMidPtYInches)
                .Write(mLinkMidPtYPixels)
                ' Each Guid is written as its 16-byte array with no length prefix, so the reader
                ' must take exactly 16 bytes for each of the three.
                vGUIDarray = mGUID.ToByteArray
                .Write(vGUIDarray)
                vGUIDarray = mPredecessorGUID.ToByteArray
                .Write(vGUIDarray)
                vGUIDarray = mSuccessorGUID.ToByteArray
                .Write(vGUIDarray)
                .Write(CInt(eEndRecordType.recLink))
                vResults = True
            End With
        Catch ex As Exception
            MsgBox("Error Saving Relationship:" & mID & vbCrLf & ex.Message, vbCritical)
            vResults = False
        End Try
        Return vResults
    End Function
    ''' <summary>
    ''' Reads one record written by Save, in the same order and widths. The tasks are kept as their
    ''' IDs and GUIDs until ResetCollectionsAfterLoad. The closing 1012 is read for files from
    ''' build 126 on. Returns False on a wrong leading byte, a wrong closing marker or any read
    ''' error.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim vResults As Boolean
        Dim vBF As BinaryReader
        Dim vByte As Byte
        Try
            vBF = pBF
            mProject = pProject
            With vBF
                vByte = .ReadByte
                If vByte <> eRecordType.recLink Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Relationship - Invalid Record")
                    Return False
                End If
                mID = .ReadString
                mPredecessorID = .ReadInt64
                mSuccessorID = .ReadInt64
                mRelationshipType = CType(.ReadInt32, DalreliaGeneral.eRelationType)
                mRelationshipLag = .ReadInt64
                mUserXOffsetInches = .ReadSingle
                mUserXOffsetPixels = .ReadSingle
                mUserStartXOffsetInches = .ReadSingle
                mUserStartXOffsetPixels = .ReadSingle
                mUserEndXOffsetInches = .ReadSingle
                mUserEndXOffsetPixels = .ReadSingle
                mUserMidPtYOffsetInches = .ReadSingle
                mUserMidPtYOffsetPixels = .ReadSingle
                mUserOffsets = .ReadBoolean
                mLinkColor = LoadColor(pBF)
                mChartLinkFreeSlackThreshold = .ReadInt32

                mLinkMidPtYInches = .ReadSingle
                mLinkMidPtYPixels = .ReadInt32
                mGUID = New Guid(.ReadBytes(16))
                mPredecessorGUID = New Guid(.ReadBytes(16))
                mSuccessorGUID = New Guid(.ReadBytes(16))
                vResults = True
                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recLink Then
                        MsgBox("Error Reading Relationship Record")
                        vResults = False
                    End If
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cRelationship - " & ex.Message)
            vResults = False
        End Try
        Return vResults
    End Function
    ''' <summary>
    ''' Rebinds a loaded link to its project. Task references are looked up by ID only when missing
    ''' and only for IDs above 0. GUIDs and band numbers are refreshed from the tasks, and the link
    ''' is re-added to both tasks' collections.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        mProject = pProject

        If mPredecessor Is Nothing Then
            If mPredecessorID > 0 Then mPredecessor = pProject.Tasks(mPredecessorID)
        End If

        ' A link loaded without a GUID gets a new one so that each link can be identified
        ' uniquely.
        If mGUID.ToString = Guid.Empty.ToString Then mGUID = Guid.NewGuid()
        If mPredecessor IsNot Nothing Then
            mPredBand = mPredecessor.Band
            mPredBandNo = mPredBand.ID
            mPredecessorGUID = mPredecessor.gID
        End If

        If mSuccessor Is Nothing Then
            If mSuccessorID > 0 Then mSuccessor = pProject.Tasks(mSuccessorID)
        End If

        If mSuccessor IsNot Nothing Then
            mSuccBand = mSuccessor.Band
            mSuccBandNo = mSuccBand.ID
            mSuccessorGUID = mSuccessor.gID
        End If

        If mPredecessor IsNot Nothing And mSuccessor IsNot Nothing Then UpdateTasksAfterLoad() 'This is here to add the relationship to the task pred and succ collections

        mSelectionZones = New List(Of Rectangle)
    End Sub
    ''' <summary>
    ''' Same as ResetCollectionsAfterLoad, except that tasks are looked up in the master's shadow
    ''' project while mProject points at the master.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pMasterRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        mProject = pMasterProject
        If mID = "6:7:1" Then Debug.Print("671")
        Dim pProject As cDalreliaProject = pMasterProject.mShadowProject

        If mPredecessor Is Nothing Then
            If mPredecessorID > 0 Then mPredecessor = pProject.Tasks(mPredecessorID)
        End If

        If mGUID.ToString = Guid.Empty.ToString Then mGUID = Guid.NewGuid()
        If mPredecessor IsNot Nothing Then
            mPredBand = mPredecessor.Band
            mPredBandNo = mPredBand.ID
            mPredecessorGUID = mPredecessor.gID
        End If

        If mSuccessor Is Nothing Then
            If mSuccessorID > 0 Then mSuccessor = pProject.Tasks(mSuccessorID)
        End If

        If mSuccessor IsNot Nothing Then
            mSuccBand = mSuccessor.Band
            mSuccBandNo = mSuccBand.ID
            mSuccessorGUID = mSuccessor.gID
        End If

        If mPredecessor IsNot Nothing And mSuccessor IsNot Nothing Then UpdateTasksAfterLoad() 'This is here to add the relationship to the task pred and succ collections

        mSelectionZones = New List(Of Rectangle)
        pProject = Nothing
    End Sub

#Region " Public Properties "
    Public Property ModifiedByUser() As Boolean
        Get
            Return mModifiedByUser
        End Get
        Set(ByVal pValue As Boolean)
            mModifiedByUser = pValue
        End Set
    End Property
    ''' <summary>
    ''' Both tasks must be set.
    ''' </summary>
    Public Function UserRestricted() As Boolean
        If mPredecessor.UserRestricted Then Return True
        If mSuccessor.UserRestricted Then Return True
        Return False
    End Function
    Public Property Project() As cDalreliaProject
        Get
            Return mProject
        End Get
        Set(ByVal pValue As cDalreliaProject)
            mProject = pValue
        End Set
    End Property
    Public Property UserOffsets() As Boolean
        Get
            Return mUserOffsets
        End Get
        Set(ByVal pValue As Boolean)
            mUserOffsets = pValue
        End Set
    End Property
    ''' <summary>
    ''' Dragging left increases the offset: a start of 100 and a current position of 90 add 10 px.
    ''' The property setter keeps the inch value in step.
    ''' </summary>
    Public Function MoveUserStartXMidPt(pMouseStartX As Int32, pMouseX As Int32) As Boolean
        UserStartXOffsetPixels = mUserStartXOffsetPixels + pMouseStartX - pMouseX
        Return True
    End Function
    Public Function MoveUserEndXMidPt(pMouseStartX As Int32, pMouseX As Int32) As Boolean
        UserEndXOffsetPixels = mUserEndXOffsetPixels + pMouseStartX - pMouseX
        Return True
    End Function
    Public Function MoveUserXMidPt(pMouseStartX As Int32, pMouseX As Int32) As Boolean
        UserXOffsetPixels = mUserXOffsetPixels + pMouseStartX - pMouseX
        Return True
    End Function
    ''' <summary>
    ''' This is the only drag that sets mUserOffsets. SetYMidPoints then stops adjusting the midline
    ''' automatically between rows.
    ''' </summary>
    Public Function MoveUserYMidPt(pMouseStartY As Int32, pMouseY As Int32) As Boolean
        UserMidPtYOffsetPixels = mUserMidPtYOffsetPixels + pMouseStartY - pMouseY
        mUserOffsets = True
        Return True
    End Function
    ''' <summary>
    ''' Inches are the stored and saved value, and pixels are derived from them. When the resolution
    ''' is unknown, the inch value becomes 0 instead of dividing by zero.
    ''' </summary>
    Public Property UserStartXOffsetPixels() As Single
        Get
            Return mUserStartXOffsetPixels
        End Get
        Set(ByVal pValue As Single)
            mUserStartXOffsetPixels = pValue
            If sPixelsXPerInch > 0 Then
                mUserStartXOffsetInches = pValue / sPixelsXPerInch
            Else
                mUserStartXOffsetInches = 0
            End If
        End Set
    End Property
    Public Property UserStartXOffsetInches() As Single
        Get
            Return mUserStartXOffsetInches
        End Get
        Set(ByVal pValue As Single)
            mUserStartXOffsetInches = pValue
            mUserStartXOffsetPixels = mUserStartXOffsetInches * sPixelsXPerInch
        End Set
    End Property
    Public ReadOnly Property UserStartXOffsetSelected() As Boolean
        Get
            Return mUserStartXHandleSelected
        End Get
    End Property
    Public Property UserEndXOffsetPixels() As Single
        Get
            Return mUserEndXOffsetPixels
        End Get
        Set(ByVal pValue As Single)
            mUserEndXOffsetPixels = pValue
            If sPixelsXPerInch > 0 Then
                mUserEndXOffsetInches = pValue / sPixelsXPerInch
            Else
                mUserEndXOffsetInches = 0
            End If
        End Set
    End Property
    Public Property UserEndXOffsetInches() As Single
        Get
            Return mUserEndXOffsetInches
        End Get
        Set(ByVal pValue As Single)
            mUserEndXOffsetInches = pValue
            mUserEndXOffsetPixels = mUserEndXOffsetInches * sPixelsXPerInch
        End Set
    End Property
    Public ReadOnly Property UserEndXOffsetSelected() As Boolean
        Get
            Return mUserEndXHandleSelected
        End Get
    End Property
    Public Property UserXOffsetPixels() As Single
        Get
            Return mUserXOffsetPixels
        End Get
        Set(ByVal pValue As Single)
            mUserXOffsetPixels = pValue
            If sPixelsXPerInch > 0 Then
                mUserXOffsetInches = pValue / sPixelsXPerInch
            Else
                mUserXOffsetInches = 0
            End If
        End Set
    End Property
    Public Property UserXOffsetInches() As Single
        Get
            Return mUserXOffsetInches
        End Get
        Set(ByVal pValue As Single)
            mUserXOffsetInches = pValue
            mUserXOffsetPixels = mUserXOffsetInches * sPixelsXPerInch
        End Set
    End Property
    Public ReadOnly Property UserXOffsetSelected() As Boolean
        Get
            Return mUserXHandleSelected
        End Get
    End Property
    Public Property UserMidPtYOffsetPixels() As Single
        Get
            Return mUserMidPtYOffsetPixels
        End Get
        Set(ByVal pValue As Single)
            mUserMidPtYOffsetPixels = pValue
            If sPixelsYPerInch > 0 Then
                mUserMidPtYOffsetInches = pValue / sPixelsYPerInch
            Else
                mUserMidPtYOffsetInches = 0
            End If
        End Set
    End Property
    Public Property UserMidPtYOffsetInches() As Single
        Get
            Return mUserMidPtYOffsetInches
        End Get
        Set(ByVal pValue As Single)
            mUserMidPtYOffsetInches = pValue
            mUserMidPtYOffsetPixels = mUserMidPtYOffsetInches * sPixelsYPerInch
        End Set
    End Property
    Public ReadOnly Property UserMidPtYOffsetSelected() As Boolean
        Get
            Return mUserMidPtYHandleSelected
        End Get
    End Property

#End Region

    Public Sub New()
        mDrawn = False
        mSelectionZones = New List(Of Rectangle)
    End Sub
    ''' <summary>
    ''' Links the two tasks and registers the link in both tasks' relationship, predecessor and
    ''' successor collections. If either task is missing, or both have the same ID, construction
    ''' stops without registering and without a GUID. mID is left empty for the caller to assign.
    ''' </summary>
    Public Sub New(ByRef pPred As cTask, ByRef pSucc As cTask, Optional ByVal pType As Integer = DalreliaGeneral.eRelationType.FinishToStart, Optional ByVal pLag As Single = 0)
        mDrawn = False
        mSelectionZones = New List(Of Rectangle)
        Predecessor = pPred
        Successor = pSucc
        If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Return
        ' A task cannot depend on itself. The references are already set by this point, but the
        ' link is not added to either task.
        If mPredecessor.ID = mSuccessor.ID Then
            MsgBox("Error Creating New Relationship:" & vbCrLf & "PredID:" & mPredecessor.ID & "  SuccID:" & mSuccessor.ID & " Cannot Be Identical", vbCritical)
            Return
        End If
        If mPredecessor.Band IsNot Nothing Then
            mPredBandNo = mPredecessor.Band.ID
        Else
            Debug.Print("cRelationship:New - No Band")
        End If
        If mSuccessor.Band IsNot Nothing Then
            mSuccBandNo = mSuccessor.Band.ID
        End If
        mID = ""
        mGUID = Guid.NewGuid
        mRelationshipType = CType(pType, DalreliaGeneral.eRelationType)
        ' CLng rounds the Single lag to the nearest whole minute.
        mRelationshipLag = CLng(pLag)
        mPredecessor.TaskRelationships.Add(Me)
        mPredecessor.Successors.Add(mSuccessor, False)
        mSuccessor.TaskRelationships.Add(Me)
        mSuccessor.Predecessors.Add(mPredecessor, False)
        mProject = mPredecessor.Properties.DalreliaProject
        SetProperties(mProject)
    End Sub
    Public Property gID() As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal pValue As Guid)
            mGUID = pValue
        End Set
    End Property
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property
    Public Property ID() As String
        Get
            Return mID
        End Get
        Set(ByVal pValue As String)
            mID = pValue
        End Set
    End Property

#Region "Zero Slack Leveling Lags"

    ''' <summary>
    ''' Long.MinValue marks the value as never set. In that case the lag minutes are integer-divided
    ''' into work days, truncating toward zero: if a day holds 480 work minutes, a lag of 1000 gives
    ''' 2 and -1000 gives -2.
    ''' </summary>
    Public Property EarlyStartLagDays() As Long
        Get
            If mEarlyStartLagDays = Long.MinValue Then
                Return mRelationshipLag \ conWorkMinutesPerDay
            Else
                Return mEarlyStartLagDays
            End If
        End Get
        Set(ByVal pValue As Long)
            mEarlyStartLagDays = pValue
        End Set
    End Property
    Public Property LateStartLagDays() As Long
        Get
            If mLateStartLagDays = Long.MinValue Then
                Return mRelationshipLag \ conWorkMinutesPerDay
            Else
                Return mLateStartLagDays
            End If
        End Get
        Set(ByVal pValue As Long)
            mLateStartLagDays = pValue
        End Set
    End Property
    ''' <summary>
    ''' With a positive duration, the stored value is set to 0 only when the lag in days is less
    ''' than the duration. Otherwise it is left as stored and returned directly, including the
    ''' Long.MinValue sentinel, without the EarlyStartLagDays fallback.
    ''' </summary>
    Public Function EarlyStartLagDaysForStartToStart(ByVal pWorkDurationDays As Double) As Long
        'adjusts early start lag for both type relationships when the driving task can be an instantaneous message task with a -1 ES lag in Lag1
        Dim vTmp As Int32
        If pWorkDurationDays > 0 Then
            vTmp = mRelationshipLag \ conWorkMinutesPerDay - pWorkDurationDays
            If vTmp < 0 Then
                mEarlyStartLagDays = 0
            End If
        Else
            mEarlyStartLagDays = mRelationshipLag \ conWorkMinutesPerDay
        End If
        Return mEarlyStartLagDays
    End Function
    ''' <summary>
    ''' Same rule as EarlyStartLagDaysForStartToStart, applied to the late start lag.
    ''' </summary>
    Public Function LSLagDays(ByVal pWorkDurationDays As Double) As Long
        'adjusts late start lag for both type relationships when the driving task can be an instantaneous message task with a -1 ES lag in Lag1
        Dim vTmp As Int32
        If pWorkDurationDays > 0 Then
            vTmp = mRelationshipLag \ conWorkMinutesPerDay - pWorkDurationDays
            If vTmp < 0 Then
                mLateStartLagDays = 0
            End If
        Else
            mLateStartLagDays = mRelationshipLag \ conWorkMinutesPerDay
        End If
        Return mLateStartLagDays
    End Function
    Public ReadOnly Property LagDays() As Long
        Get
            Return mRelationshipLag \ conWorkMinutesPerDay
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Handle rectangles are set during drawing. Before the first draw they are empty and contain
    ''' no point.
    ''' </summary>
    Public Function OverUserStartXHandle(ByVal pPt As Point) As Boolean
        If mUserStartXHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function OverUserEndXHandle(ByVal pPt As Point) As Boolean
        If mUserEndXHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function OverUserXHandle(ByVal pPt As Point) As Boolean
        If mUserXHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function OverUserMidPtYHandle(ByVal pPt As Point) As Boolean
        If mUserMidPtYHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function OverLinkPredecessorHandle(ByVal pPt As Point) As Boolean
        If mLinkPredecessorHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function OverLinkSuccessorHandle(ByVal pPt As Point) As Boolean
        If mLinkSuccessorHandle.Contains(pPt) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Property LinkPredecessorHandle() As Rectangle
        Get
            Return mLinkPredecessorHandle
        End Get
        Set(ByVal pValue As Rectangle)
            mLinkPredecessorHandle = pValue
        End Set
    End Property
    ''' <summary>
    ''' Selecting the predecessor handle clears the midline handle, so only one handle is dragged at
    ''' a time.
    ''' </summary>
    Public Property LinkPredecessorHandleSelected() As Boolean
        Get
            Return mLinkPredecessorHandleSelected
        End Get
        Set(ByVal pValue As Boolean)
            mLinkPredecessorHandleSelected = pValue
            If pValue Then
                mUserMidPtYHandleSelected = False
            End If
        End Set
    End Property
    Public Property LinkSuccessorHandle() As Rectangle
        Get
            Return mLinkSuccessorHandle
        End Get
        Set(ByVal pValue As Rectangle)
            mLinkSuccessorHandle = pValue
        End Set
    End Property
    Public Property LinkSuccessorHandleSelected() As Boolean
        Get
            Return mLinkSuccessorHandleSelected
        End Get
        Set(ByVal pValue As Boolean)
            mLinkSuccessorHandleSelected = pValue
        End Set
    End Property

    ''' <summary>
    ''' Copies display, handle and stored lag-day state from a checked-in copy. The relation type,
    ''' lag minutes, IDs and task references are not copied. Band fields are refreshed from this
    ''' link's own tasks, so both tasks must be set.
    ''' </summary>
    Public Sub CheckIn(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInLink As cRelationship)
        If pCheckInLink Is Nothing Then Exit Sub

        'Check In (handle potential changes that are not collections)

        With pCheckInLink
            Me.mArrowHandle = .mArrowHandle
            Me.mArrowHandleLeft = .mArrowHandleLeft
            Me.mArrowPoints = .mArrowPoints
            Me.mChartLinkFreeSlackThreshold = .mChartLinkFreeSlackThreshold
            Me.mDeltaY = .mDeltaY
            Me.mEarlyStartLagDays = .mEarlyStartLagDays
            Me.mEndYChamfer = .mEndYChamfer
            Me.MidPt = .MidPt
            Me.mIsDriving = .mIsDriving
            Me.mLateStartLagDays = .mLateStartLagDays
            Me.mLinkColor = .mLinkColor
            Me.mLinkLineDisplayed = .mLinkLineDisplayed
            Me.mLinkLineUserMidPtYHandleYstart = .mLinkLineUserMidPtYHandleYstart
            Me.mLinkMidPtYInches = .mLinkMidPtYInches
            Me.mLinkMidPtYPixels = .mLinkMidPtYPixels
            Me.mLinkPredecessorHandle = .mLinkPredecessorHandle
            Me.mLinkPredecessorHandleSelected = .mLinkPredecessorHandleSelected
            Me.mLinkPredecessorHandleYstart = .mLinkPredecessorHandleYstart
            Me.mLinkStartOk = .mLinkStartOk
            Me.mLinkSuccessorHandle = .mLinkSuccessorHandle
            Me.mLinkSuccessorHandleSelected = .mLinkSuccessorHandleSelected
            Me.mLinkYEndPixels = .mLinkYEndPixels
            Me.mLinkYStartPixels = .mLinkYStartPixels
            Me.mMaxY = .mMaxY
            Me.mMinY = .mMinY
            Me.mPredBand = mPredecessor.Band
            Me.mPredBandNo = mPredBand.ID
            Me.mSuccBand = mSuccessor.Band
            Me.mSuccBandNo = mSuccessor.Band.ID
            Me.mStartYChamfer = .mStartYChamfer
            Me.mUserEndXHandle = .mUserEndXHandle
            Me.mUserEndXHandleSelected = .mUserEndXHandleSelected
            Me.mUserEndXOffsetInches = .mUserEndXOffsetInches
            Me.mUserEndXOffsetPixels = .mUserEndXOffsetPixels
            Me.mUserMidPtYHandle = .mUserMidPtYHandle
            Me.mUserMidPtYHandleSelected = .mUserMidPtYHandleSelected
            Me.mUserMidPtYInches = .mUserMidPtYInches
            Me.mUserMidPtYOffsetInches = .mUserMidPtYOffsetInches
            Me.mUserMidPtYOffsetPixels = .mUserMidPtYOffsetPixels
            Me.mUserMidPtYPixels = .mUserMidPtYPixels
            Me.mUserOffsets = .mUserOffsets
            Me.mUserStartXHandle = .mUserStartXHandle
            Me.mUserStartXHandleSelected = .mUserStartXHandleSelected
            Me.mUserStartXOffsetInches = .mUserStartXOffsetInches
            Me.mUserStartXOffsetPixels = .mUserStartXOffsetPixels
            Me.mUserXHandle = .mUserXHandle
            Me.mUserXHandleSelected = .mUserXHandleSelected
            Me.mUserXOffsetInches = .mUserXOffsetInches
            Me.mUserXOffsetPixels = .mUserXOffsetPixels
            Me.mXChamfer = .mXChamfer

        End With

    End Sub

    ''' <summary>
    ''' Reverses the four registrations made by New, Create and UpdateTasksAfterLoad. Both tasks
    ''' must be set.
    ''' </summary>
    Public Sub DeleteFromPredAndSuccTasks()
        mPredecessor.TaskRelationships.Remove(Me)
        mPredecessor.Successors.Remove(mSuccessor, False)
        mSuccessor.TaskRelationships.Remove(Me)
        mSuccessor.Predecessors.Remove(mPredecessor, False)
    End Sub
#Region "Link Slack Properties"
    ''' <summary>
    ''' Default indexed property: rel(units) gives the lag, which is stored in work minutes, in the
    ''' requested unit. An unknown unit returns minutes.
    ''' </summary>
    Default Public ReadOnly Property Lag(ByVal pUnits As Integer) As Double
        Get
            Select Case pUnits
                Case DalreliaGeneral.eDurationUnits.Seconds
                    Return mRelationshipLag * conSecondsPerMinute     'Convert Lag minutes to seconds
                Case DalreliaGeneral.eDurationUnits.Minutes
                    Return mRelationshipLag           'Convert Lag minutes to minutes
                Case DalreliaGeneral.eDurationUnits.Hours
                    Return mRelationshipLag / conMinutesPerHour     'Convert Lag minutes to hours
                Case DalreliaGeneral.eDurationUnits.Days
                    Return mRelationshipLag / conWorkMinutesPerDay     'Convert Lag minutes to days
                Case DalreliaGeneral.eDurationUnits.Weeks5d
                    Return mRelationshipLag / conWorkMinutesPerWeek5d     'Convert Lag minutes to 5 day weeks
                Case DalreliaGeneral.eDurationUnits.Weeks7d
                    Return mRelationshipLag / conWorkMinutesPerWeek7d     'Convert Lag minutes to 7 day weeks
                Case DalreliaGeneral.eDurationUnits.Months
                    Return mRelationshipLag / conWorkMinutesPerMonth     'Convert Lag minutes to 30 day months
                Case DalreliaGeneral.eDurationUnits.Years
                    Return mRelationshipLag / conWorkMinutesPerYear     'Convert Lag minutes to 365 day years
                Case Else
                    Return mRelationshipLag
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Weeks, months and years are derived from whole FreeSlackDays, not from minutes, so part days
    ''' are dropped before dividing. An unknown unit returns minutes.
    ''' </summary>
    Public ReadOnly Property FreeSlack(ByVal pUnits As Integer) As Double
        Get
            Select Case pUnits
                Case DalreliaGeneral.eDurationUnits.Seconds
                    Return FreeSlackSeconds
                Case DalreliaGeneral.eDurationUnits.Minutes
                    Return FreeSlackMinutes    'SuccEarlyStart is workminutes before the end of the work day.  Zero Free slack means SuccEarlyStart = Workendtime
                Case DalreliaGeneral.eDurationUnits.Hours
                    Return FreeSlackHours
                Case DalreliaGeneral.eDurationUnits.Days
                    Return FreeSlackDays   'For calculating day span free slack differences, use integer number of calendar days
                Case DalreliaGeneral.eDurationUnits.Weeks5d
                    Return FreeSlackWeeks5d
                Case DalreliaGeneral.eDurationUnits.Weeks7d
                    Return FreeSlackWeeks7d
                Case DalreliaGeneral.eDurationUnits.Months
                    Return FreeSlackMonths
                Case DalreliaGeneral.eDurationUnits.Years
                    Return FreeSlackYears
                Case Else
                    Return FreeSlackMinutes
            End Select
        End Get
    End Property
    Public ReadOnly Property FreeSlackSeconds() As Double
        Get
            Return FreeSlackMinutes * conSecondsPerMinute
        End Get
    End Property
    Public ReadOnly Property FreeSlackHours() As Double
        Get
            Return FreeSlackMinutes / conMinutesPerHour
        End Get
    End Property
    Public ReadOnly Property FreeSlackWeeks5d() As Double
        Get
            Return FreeSlackDays / conDaysPerWorkWeek
        End Get
    End Property
    Public ReadOnly Property FreeSlackWeeks7d() As Double
        Get
            Return FreeSlackDays / conDaysPerWeek
        End Get
    End Property
    Public ReadOnly Property FreeSlackMonths() As Double
        Get
            Return FreeSlackDays / 30
        End Get
    End Property
    Public ReadOnly Property FreeSlackYears() As Double
        Get
            Return FreeSlackDays / 365
        End Get
    End Property
    ''' <summary>
    ''' Free slack in whole days. Work-time successors count work days on the successor's calendar,
    ''' and span successors use day numbers. It returns 0 when either task is missing and for any
    ''' unknown relation type, so 0 does not always mean no slack. mProject must already be set
    ''' because it is read before the null check. Span FS example: predecessor finish day 10,
    ''' successor start day 14 and a 1-day lag give 14 - 10 - 1 - 1 = 2.
    ''' </summary>
    Public ReadOnly Property FreeSlackDays() As Long
        Get
            Dim vCal As cProjectSpan = mProject.ProjSpan
            If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Return Nothing

            If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                Select Case mRelationshipType
                    Case DalreliaGeneral.eRelationType.FinishToFinish
                        'Free Slack = SuccEF - PredEF - Lag Days.  Zero Free Slack When SuccEF = PredEF + Lag DayS
                        'so days = succef-predef - Lagdays 
                        Return (vCal.WorkDaysBetweenDates(mSuccessor.TaskCalendarZid, mPredecessor.Finish, mSuccessor.Finish, 0) - 1) - LagDays

                    Case DalreliaGeneral.eRelationType.FinishToStart
                        'Zero Free Slack when Succ ES = Pred EF + 1 + Lag Days.  
                        'Total Slack = SuccES - PredEF - 1 - Lag Days
                        'so days = succes - 1 - predef - Lagdays
                        Return vCal.WorkDaysBetweenDates(mSuccessor.TaskCalendarZid, mPredecessor.Finish.Date.AddDays(1), mSuccessor.Start, 0) - 1 - LagDays

                    Case DalreliaGeneral.eRelationType.StartToFinish
                        'Zero Free Slack When Succ EF = Pred ES + Lag Days
                        'Total Slack = SuccEF - PredES - Lag Days
                        Return vCal.WorkDaysBetweenDates(mSuccessor.TaskCalendarZid, mPredecessor.Start, mSuccessor.Finish, 0) - LagDays

                    Case DalreliaGeneral.eRelationType.StartToStart
                        'Zero Free Slack when Succ ES = Pred ES + lag days
                        'Total Slack = SuccES - PredES - lag days  
                        'so in workdays = succes - 1 - preds - lagdays if dates are in workdays
                        Return vCal.WorkDaysBetweenDates(mSuccessor.TaskCalendarZid, mPredecessor.Start, mSuccessor.Start, 0) - 1 - LagDays
                End Select
            Else
                Select Case mRelationshipType
                    Case DalreliaGeneral.eRelationType.FinishToFinish
                        'Free Slack = SuccEF - PredEF - Lag Days.  Zero Free Slack When SuccEF = PredEF + Lag DayS
                        'so days = succef-predef - Lagdays 
                        Return (mSuccessor.FinishDay - mPredecessor.FinishDay) - LagDays

                    Case DalreliaGeneral.eRelationType.FinishToStart
                        'Zero Free Slack when Succ ES = Pred EF + 1 + Lag Days.  
                        'Total Slack = SuccES - PredEF - 1 - Lag Days
                        'so days = succes - 1 - predef - Lagdays
                        Return mSuccessor.StartDay - mPredecessor.FinishDay - 1 - LagDays

                    Case DalreliaGeneral.eRelationType.StartToFinish
                        'Zero Free Slack When Succ EF = Pred ES + Lag Days
                        'Total Slack = SuccEF - PredES - Lag Days
                        Return mSuccessor.FinishDay - mPredecessor.StartDay - LagDays + 1

                    Case DalreliaGeneral.eRelationType.StartToStart
                        'Zero Free Slack when Succ ES = Pred ES + lag days
                        'Total Slack = SuccES - PredES - lag days  
                        'so in workdays = succes - 1 - preds - lagdays if dates are in workdays
                        Return mSuccessor.StartDay - mPredecessor.StartDay - LagDays
                End Select
            End If
            vCal = Nothing
        End Get
    End Property
    ''' <summary>
    ''' Free slack in work minutes on the successor's calendar, with the later date passed first.
    ''' The lag is already in minutes here, so it is subtracted without conversion. A missing task
    ''' or an unknown type gives 0.
    ''' </summary>
    Public ReadOnly Property FreeSlackMinutes() As Long
        Get
            If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Return Nothing

            Select Case mRelationshipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    'Free Slack = SuccEF - PredEF - Lag Days.  Zero Free Slack When SuccEF = PredEF + lag DayS
                    'so days = succef-predef - LagDays
                    Return mProject.ProjSpan.WorkMinutesBetween(mSuccessor.TaskCalendarZid, mSuccessor.Finish, mPredecessor.Finish) - mRelationshipLag

                Case DalreliaGeneral.eRelationType.FinishToStart
                    'Zero Free Slack when Succ ES = Pred EF + 1 + Lag Days.  
                    'Total Slack = SuccES - PredEF - 1 - Lag Days
                    'so days = succes - 1 - predef - Lagdays
                    Return mProject.ProjSpan.WorkMinutesBetween(mSuccessor.TaskCalendarZid, mSuccessor.Start, mPredecessor.Finish) - mRelationshipLag

                Case DalreliaGeneral.eRelationType.StartToFinish
                    'Zero Free Slack When Succ EF = Pred ES + Lag Days
                    'Total Slack = SuccEF - PredES - Lag Days
                    Return mProject.ProjSpan.WorkMinutesBetween(mSuccessor.TaskCalendarZid, mSuccessor.Finish, mPredecessor.Start) - mRelationshipLag

                Case DalreliaGeneral.eRelationType.StartToStart
                    'Zero Free Slack when Succ ES = Pred ES + lag days
                    'Total Slack = SuccES - PredES - lag days  
                    'so in workdays = succes - 1 - preds - lagdays if dates are in workdays
                    Return mProject.ProjSpan.WorkMinutesBetween(mSuccessor.TaskCalendarZid, mSuccessor.Start, mPredecessor.Start) - mRelationshipLag

            End Select

        End Get
    End Property

    ''' <summary>
    ''' For P3 projects the lag is taken as minutes already. Otherwise it is treated as days: 2 x 8
    ''' work hours x 60 = 960 minutes.
    ''' </summary>
    Public ReadOnly Property MinutesToLag() As Long
        Get
            If mPredecessor.Properties.P3Project Then
                Return RelationshipLag
            Else
                Return CLng(RelationshipLag * mPredecessor.Properties.WorkHoursPerDay * conMinutesPerHour)
            End If
        End Get
    End Property

    Public Property RelationshipLag() As Long
        Get
            Return mRelationshipLag
        End Get
        Set(ByVal pValue As Long)
            mRelationshipLag = pValue
        End Set
    End Property

#End Region

#Region "Smart Link Creation"

    ''' <summary>
    ''' Deselecting also clears the predecessor, successor and midline handle flags. The X handle
    ''' flags are left for Contains to reset.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal pValue As Boolean)
            mSelected = pValue
            If Not pValue Then
                mLinkPredecessorHandleSelected = False
                mLinkSuccessorHandleSelected = False
                mUserMidPtYHandleSelected = False
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Decides, by display mode, whether the link belongs to the given band. Focused mode and
    ''' unknown modes always draw.
    ''' </summary>
    Public Function DrawPredLine(pDisplayType As Integer, Optional pBandID As Long = 0) As Boolean

        Select Case pDisplayType
            Case DalreliaGeneral.eDisplay.All
                Return True
            Case DalreliaGeneral.eDisplay.ThisBand
                If mPredBandNo = pBandID Or mSuccBandNo = pBandID Then
                    Return True
                Else
                    Return False
                End If
            Case DalreliaGeneral.eDisplay.ThisBandStrictlyObserved
                If mPredBandNo = mSuccBandNo And mSuccBandNo = pBandID Then
                    Return True
                Else
                    Return False
                End If
            Case DalreliaGeneral.eDisplay.PredAndSuccInSameRowIsDark
                If mPredBandNo <> mSuccBandNo Then
                    If mPredBandNo = pBandID Or mSuccBandNo = pBandID Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Case DalreliaGeneral.eDisplay.Focused
                Return True
            Case Else
                Return True
        End Select

    End Function

    Public Sub SetProperties(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mProjSpan = mProject.ProjSpan
        mChartLinkFreeSlackThreshold = mProject.PropertiesChart.ChartLinkFreeSlackThreshold
    End Sub

    ''' <summary>
    ''' Draws this link for one paint or print pass. mDrawn is reset first, so any early exit leaves
    ''' the link unhittable by Contains until it is drawn again.
    ''' </summary>
    Public Sub Draw3(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay, ByVal pDisplayState As Integer, ByVal pBandID As Long, ByVal pTaskLineEndRadiusPixels As Integer, ByVal pDisplayCriticalPath As Boolean, ByVal pDisplayTasksAtEarlyStart As Boolean, ByVal pDisplayTasksAtLateStart As Boolean, ByVal pDisplayTasksCompleted As Boolean, ByVal pHighLightNegFreeSlack As Boolean, ByVal pDisplayHideBandSearchSelected As Boolean, ByVal pDisplayHideBandSearchUnSelected As Boolean, ByVal pDisplayHideTaskSearchSelected As Boolean, ByVal pDisplayHideTaskSearchUnSelected As Boolean, ByVal pDisplayLinksFreeSlackLimit As Integer)

        mDrawn = False
        'See if either the pred or succ task is hidden by row or if they are offpage.
        If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Return
        'Don't draw links to completed tasks when this flag is off
        If Not pDisplayTasksCompleted And (mPredecessor.Completed Or mSuccessor.Completed) Then Exit Sub
        If mPredecessor.ChartRow Is Nothing Or mSuccessor.ChartRow Is Nothing Then
            Debug.Print("Pred:{0} - Succ{1} Invalid Chartrow")
            Exit Sub
        End If

        ' Bands are read back from the tasks on every pass because the hidden-band logic below may
        ' replace mPredBand and mSuccBand with a visible parent. Links in bands at or below the
        ' display's maximum sub-level are not drawn.
        With mPredecessor
            mPredBand = .Band
            mPredBandNo = .Band.ID
            If .Band.Level >= mProject.mDisplayBandMaxSubLevel Then Exit Sub
        End With
        With mSuccessor
            mSuccBand = .Band
            mSuccBandNo = .Band.ID
            If .Band.Level >= mProject.mDisplayBandMaxSubLevel Then Exit Sub
        End With

        'Determine if link is hidden by band and xxx search selected
        If pDisplayHideBandSearchSelected Then
            If mPredBand.SearchSelected Then Exit Sub
            If mSuccBand.SearchSelected Then Exit Sub
        End If
        If pDisplayHideBandSearchUnSelected Then
            If mPredBand.SearchSelected = False Then Exit Sub
            If mSuccBand.SearchSelected = False Then Exit Sub
        End If

        'see if draw link line is on for this band of this task
        If Not DrawPredLine(pDisplayState, pBandID) Then Exit Sub

        ' This evaluates FreeSlackDays, including its calendar work, on every paint. A limit of 0
        ' turns the filter off.
        If pDisplayLinksFreeSlackLimit > 0 Then
            If FreeSlackDays >= pDisplayLinksFreeSlackLimit Then Exit Sub  'Dont draw links with large freeeslack
        End If

        If pDisplayTasksAtEarlyStart Then
            If mPredecessor.Completed Or mSuccessor.Completed Then Exit Sub
        End If
        If pDisplayTasksAtLateStart Then
            If mPredecessor.Completed Or mSuccessor.Completed Then Exit Sub
        End If

        Dim vChartZoomWidth As Int32 = mProject.mChartZoomWidth
        Dim vPredTask As cTask = mPredecessor
        Dim vPredTaskStartDisp As Date = vPredTask.StartDisplayed
        Dim vPredTaskStartDayDisp As cCalendarDay = vPredTask.StartDayDisplayed
        Dim vPredTaskFinishDisp As Date = vPredTask.FinishDisplayed
        Dim vPredTaskFinishDayDisp As cCalendarDay = vPredTask.FinishDayDisplayed
        Dim vPredDrawn As Boolean
        Dim vPredHide As Boolean
        If vPredTask.SearchSelected And pDisplayHideTaskSearchSelected Then
            vPredDrawn = False
        ElseIf pDisplayHideTaskSearchUnSelected And Not vPredTask.SearchSelected Then
            vPredHide = False
        Else
            vPredDrawn = vPredTask.Drawn
        End If
        If vPredTaskStartDayDisp Is Nothing Or vPredTaskFinishDayDisp Is Nothing Then Exit Sub
        ' While printing, a task whose chart row is outside the current page's row range counts as
        ' not drawn.
        If vPredDrawn And sPrinting Then
            If vPredTask.ChartRow.ChartRowNumber < sPrintPageFirstRow Or vPredTask.ChartRow.ChartRowNumber > sPrintPageLastRow Then
                vPredDrawn = False
            End If
        End If

        Dim vSuccTask As cTask = mSuccessor
        Dim vSuccTaskStartDisp As Date = vSuccTask.StartDisplayed
        Dim vSuccTaskStartDayDisp As cCalendarDay = vSuccTask.StartDayDisplayed
        Dim vSuccTaskFinishDisp As Date = vSuccTask.FinishDisplayed
        Dim vSuccTaskFinishDayDisp As cCalendarDay = vSuccTask.FinishDayDisplayed
        Dim vSuccDrawn As Boolean
        Dim vSuccHide As Boolean
        If vSuccTask.SearchSelected And pDisplayHideTaskSearchSelected Then
            vSuccHide = False
        ElseIf pDisplayHideTaskSearchUnSelected And Not vSuccTask.SearchSelected Then
            vSuccHide = False
        Else
            vSuccDrawn = vSuccTask.Drawn
        End If
        If vSuccTaskStartDayDisp Is Nothing Or vSuccTaskFinishDayDisp Is Nothing Then Exit Sub
        If vSuccDrawn And sPrinting Then
            If vSuccTask.ChartRow.ChartRowNumber < sPrintPageFirstRow Or vSuccTask.ChartRow.ChartRowNumber > sPrintPageLastRow Then
                vSuccDrawn = False
            End If
        End If

        ' Neither task is drawn and the link is not selected. The link is then drawn only between
        ' different bands, with a hidden end moved to the collapsed band that is visible.
        ' Same-band links are dropped here.
        If vPredDrawn = False And vSuccDrawn = False And Not mSelected Then
            If mPredBand.ID = mSuccBand.ID Then 'Don't draw links between tasks in the same band if that band is collapsed and pre/succ tasks are out of row
                Exit Sub
            End If
            vPredHide = mPredBand.IsVisible
            vSuccHide = mSuccBand.IsVisible
            If vPredHide Or vSuccHide Then  'One or both are visible
                If vPredHide = False Then
                    'This is correct code but slows things down.  Needed when a link with triangles (hide one of the tasks) exists between visible and invisible band
                    If mPredBand.IsSubBandOf(mSuccBand) Then
                        Exit Sub
                    End If
                    If mPredBand.IsExpanded = False Then
                        ' Replaces the band for this pass with the visible collapsed ancestor. The
                        ' next Draw3 restores it from the task.
                        mPredBand = mPredBand.IsCollapsedAndParentIsVisible()
                        If mPredBand Is Nothing Then Exit Sub
                        mPredBandNo = mPredBand.ID
                        vPredHide = mPredBand.IsVisible
                    End If
                    If mPredBand.Equals(mSuccBand) Then Exit Sub
                ElseIf vSuccHide = False Then
                    If mSuccBand.IsSubBandOf(mPredBand) Then
                        Exit Sub
                    End If
                    If mSuccBand.IsExpanded = False Then
                        mSuccBand = mSuccBand.IsCollapsedAndParentIsVisible()
                        If mSuccBand Is Nothing Then Exit Sub
                        mSuccBandNo = mSuccBand.ID
                        vSuccHide = mSuccBand.IsVisible
                    End If
                    If mPredBand.Equals(mSuccBand) Then Exit Sub
                End If
                ' Only links whose ends now sit in different bands pass this check.
                If Not DrawPredLine(DalreliaGeneral.eDisplay.PredAndSuccInSameRowIsDark, mSuccBandNo) Then Exit Sub  'Only draw links between pred/succ tasks in different bands.
                If pDisplayLinksFreeSlackLimit > 0 Then
                    If FreeSlackDays >= pDisplayLinksFreeSlackLimit Then Exit Sub  'Dont draw links with large freeeslack
                End If
            Else 'both rows are not visible.  The succ band and/or the pred band is off page
                mPredBand = mPredBand.IsCollapsedAndParentIsVisible()
                mSuccBand = mSuccBand.IsCollapsedAndParentIsVisible()
                If mPredBand Is Nothing Or mSuccBand Is Nothing Then Exit Sub
                If mPredBand.Equals(mSuccBand) Then Exit Sub
                vPredHide = mPredBand.IsVisible
                vSuccHide = mSuccBand.IsVisible
            End If
        End If
        ' Zones are cleared only once the link is certain to be drawn. Earlier exits leave old
        ' zones in place, but mDrawn is False then, so Contains ignores them.
        mSelectionZones.Clear()

        Try
            Dim vSuccDay As cCalendarDay
            Dim vLinkDays1 As cCalendarDay
            Dim vWorkDate As Date
            Dim vLinkStartX As Single
            Dim vLinkEndX As Single
            Dim vPredTaskLinkX As Single
            Dim vSuccTaskLinkX As Single
            Dim vArrowOffset1 As Integer
            Dim vArrowOffset2 As Integer

            'Get the two days to connect
            Select Case mRelationshipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    If LagDays > 0 Then
                        vSuccDay = mSuccessor.WorkOrSpanDayFromFinish(CInt(0 - LagDays))
                        If vSuccDay Is Nothing Then Exit Sub
                        vLinkDays1 = vPredTaskFinishDayDisp
                    Else
                        vLinkDays1 = mPredecessor.WorkOrSpanDayFromFinish(CInt(LagDays))
                        If vLinkDays1 Is Nothing Then Exit Sub
                        vSuccDay = vSuccTaskFinishDayDisp
                    End If
                    If Not LinkDaysOnPage(vLinkDays1, vSuccDay, pChartStartDay, pChartEndDay) Then Exit Sub
                    vLinkStartX = vLinkDays1.XEndPixels
                    vArrowOffset1 = 0
                    vArrowOffset2 = sLinkLineHandleSizePixels
                    vLinkEndX = vSuccDay.XEndPixels
                    mArrowHandleLeft = CInt(sLinkLineArrowSizePixels)
                Case DalreliaGeneral.eRelationType.FinishToStart
                    vLinkDays1 = mPredecessor.WorkOrSpanDayFromFinish(CInt(LagDays))
                    If vLinkDays1 Is Nothing Then Exit Sub
                    If Not LinkDaysOnPage(vLinkDays1, vSuccTaskStartDayDisp, pChartStartDay, pChartEndDay) Then Exit Sub
                    vLinkStartX = vLinkDays1.XEndPixels
                    vArrowOffset1 = 0
                    vArrowOffset2 = sLinkLineHandleSizePixels
                    vLinkEndX = vSuccTaskStartDayDisp.XStartPixels
                    mArrowHandleLeft = CInt(-sLinkLineArrow2xSizePixels)
                Case DalreliaGeneral.eRelationType.StartToStart
                    If LagDays < 0 Then
                        vSuccDay = mSuccessor.WorkOrSpanDayFromStart(CInt(0 - LagDays))
                        If vSuccDay Is Nothing Then Exit Sub
                        vLinkDays1 = vPredTaskStartDayDisp
                    Else
                        vLinkDays1 = mPredecessor.WorkOrSpanDayFromStart(CInt(LagDays))
                        If vLinkDays1 Is Nothing Then Exit Sub
                        vSuccDay = vSuccTaskStartDayDisp
                    End If
                    If Not LinkDaysOnPage(vLinkDays1, vSuccDay, pChartStartDay, pChartEndDay) Then Exit Sub
                    vLinkStartX = vLinkDays1.XStartPixels
                    vArrowOffset2 = 0
                    vArrowOffset1 = sLinkLineHandleSizePixels * -1
                    vLinkEndX = vSuccDay.XStartPixels
                    mArrowHandleLeft = CInt(-sLinkLineArrow2xSizePixels)
                Case DalreliaGeneral.eRelationType.StartToFinish
                    If mPredecessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                        vWorkDate = mProjSpan.WorkDaysFromDate(mProject, mPredecessor.TaskCalendarZid, vPredTaskStartDisp, CInt(LagDays))
                        vLinkDays1 = pProjCal.Day(vWorkDate)
                    Else
                        vLinkDays1 = pProjCal.Day(vPredTaskStartDisp.AddDays(LagDays))
                    End If
                    If Not LinkDaysOnPage(vLinkDays1, vSuccTaskFinishDayDisp, pChartStartDay, pChartEndDay) Then Exit Sub
                    vLinkStartX = vLinkDays1.XStartPixels
                    vArrowOffset2 = 0
                    vArrowOffset1 = sLinkLineHandleSizePixels * -1
                    vLinkEndX = vSuccTaskFinishDayDisp.XEndPixels
                    mArrowHandleLeft = CInt(sLinkLineArrowSizePixels)
                Case Else
                    If mPredecessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                        vWorkDate = mProjSpan.WorkDaysFromDate(mProject, mPredecessor.TaskCalendarZid, vPredTaskFinishDisp, CInt(LagDays))
                        vLinkDays1 = pProjCal.Day(vWorkDate)
                    Else
                        vLinkDays1 = pProjCal.Day(vPredTaskFinishDisp.Date.AddDays(LagDays))
                    End If
                    If Not LinkDaysOnPage(vLinkDays1, vSuccTaskFinishDayDisp, pChartStartDay, pChartEndDay) Then Exit Sub
                    vLinkStartX = vLinkDays1.XEndPixels
                    vArrowOffset1 = 0
                    vArrowOffset2 = sLinkLineHandleSizePixels
                    vLinkEndX = vSuccTaskFinishDayDisp.XEndPixels
                    mArrowHandleLeft = CInt(sLinkLineArrowSizePixels)
            End Select
            'ensure that the link point is on the page (the task bar has a max size)
            If vLinkStartX < vPredTaskStartDayDisp.XStartPixels Then
                vPredTaskLinkX = Fix((vPredTaskStartDayDisp.XStartPixels - pXoffset) * pXscale)
            ElseIf vLinkStartX > vPredTaskFinishDayDisp.XEndPixels Then
                vPredTaskLinkX = Fix((vPredTaskFinishDayDisp.XEndPixels - pXoffset) * pXscale)
            Else
                vPredTaskLinkX = Fix((vLinkStartX - pXoffset) * pXscale)
            End If

            If vLinkEndX < vSuccTaskStartDayDisp.XStartPixels Then
                vSuccTaskLinkX = Fix((vSuccTaskStartDayDisp.XStartPixels - pXoffset) * pXscale)
            ElseIf vLinkEndX > vSuccTaskFinishDayDisp.XEndPixels Then
                vSuccTaskLinkX = Fix((vSuccTaskFinishDayDisp.XEndPixels - pXoffset) * pXscale)
            Else
                vSuccTaskLinkX = Fix((vLinkEndX - pXoffset) * pXscale)
            End If

            ' A link is drawn as critical when both tasks are critical on a critical-path display,
            ' or when negative free slack is highlighted and the successor end lies left of the
            ' predecessor end.
            If pDisplayCriticalPath And mPredecessor.Critical And mSuccessor.Critical Then
                bCriticalLink = True
            ElseIf pHighLightNegFreeSlack And vLinkEndX < vLinkStartX Then 'Neg FS is where there is overlap between the succ and pred tasks
                bCriticalLink = True
            Else
                bCriticalLink = False
            End If

            If mSelected Or HighlightSelectedTaskLinks() Then
                MyLinkPen = sPenLinkSelected
                MyLinkBrush = sBrushLinkSelected
                If mLinkPredecessorHandleSelected Then
                    MyLinkHandlePen = sPenLinkHandleSelected
                Else
                    MyLinkHandlePen = sPenLinkSelected
                End If
                If mUserMidPtYHandleSelected Then
                    MyLinkPenOffset = sPenLinkHandleSelected
                Else
                    MyLinkPenOffset = sPenLinkSelected
                End If
            Else
                MyLinkPen = sPenLinkLine
                MyLinkBrush = sBrushLinkLine
                MyLinkHandlePen = sPenLinkHandle
                MyLinkPenOffset = sPenLinkLineOffset
            End If

            ' Vertical clipping uses the chart rectangle on the print page, or 0 to the zoomed
            ' chart height on screen.
            If sPrinting Then
                mMinY = mProject.mChartBoundsPixels.Y
                mMaxY = mProject.mChartBoundsPixels.Bottom
            Else
                mMinY = 0
                mMaxY = mProject.mChartZoomHeight
            End If

            'convert them to screen units.  Pred and succ values are converted when y points are compared with user valuepoints, chamfers and yend values.
            vLinkStartX = Fix((vLinkStartX - pXoffset) * pXscale)
            vLinkEndX = Fix((vLinkEndX - pXoffset) * pXscale)
            ' When both ends are off the same side, nothing is drawn. When the start is off one
            ' side and the end is off the other, the link is also skipped. Otherwise only the
            ' off-screen end is clamped to the edge.
            If vLinkStartX < 0 Then
                If vLinkEndX < 0 Then Exit Sub
                If vLinkEndX > vChartZoomWidth Then Exit Sub
                vLinkStartX = 0
            ElseIf vLinkStartX > vChartZoomWidth Then
                If vLinkEndX > vChartZoomWidth Then Exit Sub
                If vLinkEndX < 0 Then Exit Sub
                vLinkStartX = vChartZoomWidth
            Else
                If vLinkEndX < 0 Then
                    vLinkEndX = 0
                ElseIf vLinkEndX > vChartZoomWidth Then
                    vLinkEndX = vChartZoomWidth
                End If
            End If
            ' Only the predecessor's bar point is clamped here. The successor's is used as
            ' computed.
            If vPredTaskLinkX < 0 Then
                vPredTaskLinkX = 0
            ElseIf vPredTaskLinkX > vChartZoomWidth Then
                vPredTaskLinkX = vChartZoomWidth
            End If
            vArrowOffset1 = CInt(vLinkStartX + vArrowOffset1)
            vArrowOffset2 = CInt(vLinkStartX + vArrowOffset2)
            ' Order matters: the midline first, then the end points that depend on it, then the
            ' line itself, which may set bDoNotDrawPredHandle, and only then the handle.
            SetYMidPoints(CInt(vLinkStartX), CInt(vLinkEndX))
            SetYEndPoints(CInt(pYoffset))
            DrawLinkLine3(pG, pProjCal, MyLinkPen, CInt(vLinkStartX), CInt(vLinkEndX), pTaskLineEndRadiusPixels, CInt(vPredTaskLinkX), CInt(vSuccTaskLinkX))
            If Not bDoNotDrawPredHandle Then DrawPredHandle(pG, MyLinkHandlePen, CInt(vLinkStartX), CInt(vLinkEndX), vArrowOffset1, vArrowOffset2)
            mDrawn = True
        Catch ex As Exception
            MsgBox("Error Drawing Relationship" & vbCrLf & ex.Message, vbExclamation)
            mDrawn = False
        End Try
    End Sub
    ''' <summary>
    ''' The critical pen is drawn first and the offset pen is drawn over it. The selection zone is
    ''' built with a positive width whichever way the stub runs.
    ''' </summary>
    Private Sub DrawPredHorizLagSegmentOffTask(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pXstop As Int32, ByVal pPredTaskLinkX As Int32, ByVal pSuccTaskLinkX As Int32)
        'Draws the horiz segment. Mid pt goes thru user midpt. When over a task, midpt goes thru a stationary point
        If bCriticalLink Then
            pG.DrawLine(sPenLinkCritical, pPredTaskLinkX, mLinkYStartPixels, pXstart, mLinkYStartPixels)
        End If
        pG.DrawLine(MyLinkPenOffset, pPredTaskLinkX, mLinkYStartPixels, pXstart, mLinkYStartPixels)

        If pPredTaskLinkX < pXstart Then
            mSelectionZones.Add(New Rectangle(pPredTaskLinkX, mLinkYStartPixels - sSelectionZoneOffsetHalf, pXstart - pPredTaskLinkX, sSelectionZoneOffset))
        Else
            mSelectionZones.Add(New Rectangle(pXstart, mLinkYStartPixels - sSelectionZoneOffsetHalf, pPredTaskLinkX - pXstart, sSelectionZoneOffset))
        End If
    End Sub
    Private Sub DrawSuccHorizLagSegmentOffTask(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pXstop As Int32, ByVal pPredTaskLinkX As Int32, ByVal pSuccTaskLinkX As Int32)

        If bCriticalLink Then
            pG.DrawLine(sPenLinkCritical, pSuccTaskLinkX, mLinkYEndPixels, pXstop, mLinkYEndPixels)
        End If
        pG.DrawLine(MyLinkPenOffset, pSuccTaskLinkX, mLinkYEndPixels, pXstop, mLinkYEndPixels)

        If pSuccTaskLinkX < pXstop Then
            mSelectionZones.Add(New Rectangle(pSuccTaskLinkX, mLinkYEndPixels - sSelectionZoneOffsetHalf, pXstop - pSuccTaskLinkX, sSelectionZoneOffset))
        Else
            mSelectionZones.Add(New Rectangle(pXstop, mLinkYEndPixels - sSelectionZoneOffsetHalf, pSuccTaskLinkX - pXstop, sSelectionZoneOffset))
        End If

    End Sub

    ''' <summary>
    ''' Adds the chart start Y offset to the start, end and midline fields in place. Draw3
    ''' recomputes all three through SetYMidPoints and SetYEndPoints before every call. Calling this
    ''' routine again without that step would add the offset twice.
    ''' </summary>
    Private Sub DrawLinkLine3(ByVal pG As Graphics, pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pXstop As Int32, pTaskLineEndRadiusPixels As Int32, pPredTaskLinkX As Int32, pSuccTaskLinkX As Int32)
        'mUserMidPtYPixels and mLinkMidPtYPixels are the same number minus some pad used to prevent clipping
        'change "ystart and ""yend" are on the chart so that x is relative to the top left corner of the chart before clipping made everything relative to the top left of the page
        Dim vChartEndYoffset As Single = mProject.mChartStartYoffset
        Dim vChartZoomWidth As Int32 = mProject.mChartZoomWidth
        mUserMidPtYPixels += vChartEndYoffset
        mLinkYStartPixels += vChartEndYoffset
        mLinkYEndPixels += vChartEndYoffset
        ' The X chamfer is always the shared chamfer size. Links are no longer drawn at a
        ' task-dependent angle.
        mXChamfer = sLinkLineChamferSizePixels 'No more 45 degree tasks

        'All values are on the chart including mlinkystart and yend.
        'see if the start task is off page by finding the y line location on the chart of the predecessor (this can be offchart).  
        'if on page draw link line to the pred
        If pPredTaskLinkX > 0 And pPredTaskLinkX < vChartZoomWidth Then
            If pPredTaskLinkX <> pXstart Then 'and the y segment is on the chart
                If sPrinting Then
                    If mLinkYStartPixels > mMinY And mLinkYStartPixels < mMaxY Then
                        DrawPredHorizLagSegmentOffTask(pG, pPen, pXstart, pXstop, pPredTaskLinkX, pSuccTaskLinkX)
                    End If
                Else
                    DrawPredHorizLagSegmentOffTask(pG, pPen, pXstart, pXstop, pPredTaskLinkX, pSuccTaskLinkX)
                End If
            End If
        End If

        'see if the succ task is off page by finding the y line location on the chart of the predecessor (this can be offchart).  
        'if on page draw link line to the pred
        If pSuccTaskLinkX > 0 And pSuccTaskLinkX < vChartZoomWidth Then
            If pSuccTaskLinkX <> pXstop Then
                If sPrinting Then
                    If mLinkYEndPixels > mMinY And mLinkYEndPixels < mMaxY Then
                        DrawSuccHorizLagSegmentOffTask(pG, pPen, pXstart, pXstop, pPredTaskLinkX, pSuccTaskLinkX)
                    End If
                Else
                    DrawSuccHorizLagSegmentOffTask(pG, pPen, pXstart, pXstop, pPredTaskLinkX, pSuccTaskLinkX)
                End If
            End If
        End If

        ' With chamfers off, the three segments are drawn unclamped. With chamfers on, each
        ' vertical piece is clipped to the printed page first.
        If sLinkLineChamferEnable Then
            DrawLinkLineWithChamfer3(pG, pPen, pXstart, mLinkYStartPixels, mUserMidPtYPixels, pXstop, mLinkYEndPixels, sLinkLineChamferSizePixels, mStartYChamfer, mEndYChamfer, pTaskLineEndRadiusPixels)
        Else
            DrawLinkLineWithOutChamfer3(pG, pPen, pXstart, mLinkYStartPixels, mUserMidPtYPixels, pXstop, mLinkYEndPixels, pTaskLineEndRadiusPixels)
        End If

    End Sub

    ''' <summary>
    ''' Draws the link as three pieces: a vertical segment from the predecessor to the midline, the
    ''' horizontal midline, and a vertical segment into the successor. When printing, each vertical
    ''' piece is clamped to the page's Y range and skipped if it lies wholly off the page. On screen
    ''' they are always drawn.
    ''' </summary>
    Private Sub DrawLinkLineWithChamfer3(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pYstart As Int32, ByVal pMidPt As Int32, ByVal pXstop As Int32, ByVal pYstop As Int32, ByVal pXCham As Int32, ByVal pStartYCham As Int32, ByVal pEndYCham As Int32, ByVal pTaskLineEndRadiusPixels As Int32)
        'When the link line is off the chart, the draw in the Y direction is limited by the chart.  Not offchart, but off the user defined ranges
        'All values are on the chart
        Try
            Dim vStartYOff As Int32
            Dim vEndYOff As Int32
            Dim vSegmentExists As Boolean
            ' This is cleared at the start of every draw. Later clipping and the same-row case set
            ' it again, so it always reflects only the current pass when Draw3 decides whether to
            ' draw the predecessor handle.
            bDoNotDrawPredHandle = False
            If pXstart < pXstop Then 'predecessor is left of succesor
                vStartYOff = pYstart
                vEndYOff = pMidPt + pStartYCham
                If sPrinting Then
                    If vStartYOff < mMinY Then
                        vStartYOff = mMinY
                    ElseIf vStartYOff > mMaxY Then
                        vStartYOff = mMaxY
                    End If
                    If vEndYOff < mMinY Then
                        vEndYOff = mMinY
                    ElseIf vEndYOff > mMaxY Then
                        vEndYOff = mMaxY
                    End If
                    vSegmentExists = YSegmentOnChart(vStartYOff, vEndYOff)
                Else
                    vSegmentExists = True
                End If
                If vSegmentExists Then
                    DrawVerticalStartSegmentWithUserOffset(pG, pPen, pXstart, pXstart, mUserStartXOffsetPixels, 0, sLinkLineHandleSizePixels, 0, vStartYOff, vEndYOff, mUserStartXHandle)
                End If
                ' The horizontal midline is drawn only when it lies strictly inside (mMinY,
                ' mMaxY). On screen that range is 0 to the zoomed chart height.
                If pMidPt > mMinY And pMidPt < mMaxY Then
                    DrawHorizontalSegmentWithUserOffset(pG, pPen, pXstart, pXstop, pMidPt, pXCham, pStartYCham, pEndYCham)
                End If
                vStartYOff = pMidPt + pEndYCham
                vEndYOff = pYstop
                If sPrinting Then
                    If vStartYOff < mMinY Then
                        vStartYOff = mMinY
                    ElseIf vStartYOff > mMaxY Then
                        vStartYOff = mMaxY
                    End If
                    If vEndYOff < mMinY Then
                        vEndYOff = mMinY
                    ElseIf vEndYOff > mMaxY Then
                        vEndYOff = mMaxY
                    End If
                    vSegmentExists = YSegmentOnChart(vStartYOff, vEndYOff)
                Else
                    vSegmentExists = True
                End If
                If vSegmentExists Then
                    DrawVerticalEndSegmentWithUserOffset(pG, pPen, pXstop, pXstop, mUserEndXOffsetPixels, pTaskLineEndRadiusPixels, 0, CInt(sLinkLineArrowSizePixels), vStartYOff, vEndYOff, mUserEndXHandle)
                End If
            ElseIf pXstart = pXstop Then 'task is either directly above or below the precdecessor.  There is no horiz line to the midpt.  vertical segment drrawn, line to succ, vert segment drawn
                ' Both ends sit at the same point. Instead of a zero-length line, a short
                ' horizontal line with an arrow is drawn one handle size above and to the left.
                ' The predecessor handle is suppressed because it would cover that line.
                If pYstart = pYstop Then
                    'Testing is this is an offpage reference or the start task is completed.  No need to draw the link
                    vSegmentExists = True
                    If sPrinting Then
                        If pYstart <= mMinY Or pYstart >= mMaxY Then vSegmentExists = False
                    End If
                    If vSegmentExists Then
                        'draw a single line and arrow
                        Dim vXstopHorizLine As Int32 = pXstart - sLinkLineHandleSizePixels
                        Dim vYstopHorizLine As Int32 = pYstart - sLinkLineHandleSizePixels
                        Dim vLinePts(1) As Point
                        vLinePts(0) = New Point(vXstopHorizLine, vYstopHorizLine)
                        vLinePts(1) = New Point(pXstop, vYstopHorizLine)
                        pG.DrawLines(pPen, vLinePts)
                        bDoNotDrawPredHandle = True
                        mSelectionZones.Add(New Rectangle(vXstopHorizLine - sSelectionZoneOffsetHalf, vYstopHorizLine - sSelectionZoneOffsetHalf, sSelectionZoneOffset, sSelectionZoneOffset))
                        ' Arrowhead as a closed triangle: the tip is at the stop point and the two
                        ' back corners are two arrow sizes to the left and one arrow size above
                        ' and below. With an arrow size of 4 and a tip at (100,50), the corners
                        ' are (92,46) and (92,54).
                        mArrowPoints = New PointF() {New PointF(CSng(pXstop), CSng(vYstopHorizLine)), New PointF(pXstop - sLinkLineArrow2xSizePixels, vYstopHorizLine - sLinkLineArrowSizePixels), New PointF(pXstop - sLinkLineArrow2xSizePixels, vYstopHorizLine + sLinkLineArrowSizePixels), New PointF(CSng(pXstop), CSng(vYstopHorizLine))}
                        pG.FillPolygon(MyLinkBrush, mArrowPoints)
                    End If
                Else
                    'draw a vertical segment from pred to succ
                    vSegmentExists = True
                    vStartYOff = pYstart
                    vEndYOff = pYstop
                    If sPrinting Then  'and the y segment is not on the chart
                        If pYstart < mMinY Then
                            pYstart = mMinY
                        ElseIf pYstart > mMaxY Then
                            pYstart = mMaxY
                        End If
                        If pYstop < mMinY Then
                            pYstop = mMinY
                        ElseIf pYstop > mMaxY Then
                            pYstop = mMaxY
                        End If
                        vSegmentExists = YSegmentOnChart(vStartYOff, vEndYOff)
                    End If
                    If vSegmentExists Then
                        'don't draw the segment if it is off the chart ( or chart print page)
                        DrawVerticalLinkLineWithUserOffset(pG, pPen, pXstart, pXstop, vStartYOff, vEndYOff)
                    End If
                End If
            Else 'pred x is > than the pxstop
                'mlinkmidptypixels does not contain a user offset from inline with the pred or succ task
                vStartYOff = pYstart
                vEndYOff = pMidPt + pStartYCham
                If sPrinting Then
                    If vStartYOff < mMinY Then
                        vStartYOff = mMinY
                    ElseIf vStartYOff > mMaxY Then
                        vStartYOff = mMaxY
                    End If
                    If vEndYOff < mMinY Then
                        vEndYOff = mMinY
                    ElseIf vEndYOff > mMaxY Then
                        vEndYOff = mMaxY
                    End If
                    vSegmentExists = YSegmentOnChart(vStartYOff, vEndYOff)
                Else
                    vSegmentExists = True
                End If
                If vSegmentExists Then
                    DrawVerticalStartSegmentWithUserOffset(pG, pPen, pXstart, pXstart, mUserStartXOffsetPixels, 0, sLinkLineHandleSizePixels, 0, vStartYOff, vEndYOff, mUserStartXHandle)
                End If
                If pMidPt > mMinY And pMidPt < mMaxY Then
                    DrawHorizontalSegmentWithUserOffset(pG, pPen, pXstart, pXstop, pMidPt, pXCham, pStartYCham, pEndYCham)
                End If
                vStartYOff = pMidPt + pEndYCham
                vEndYOff = pYstop
                If sPrinting Then
                    If vStartYOff < mMinY Then
                        vStartYOff = mMinY
                    ElseIf vStartYOff > mMaxY Then
                        vStartYOff = mMaxY
                    End If
                    If vEndYOff < mMinY Then
                        vEndYOff = mMinY
                    ElseIf vEndYOff > mMaxY Then
                        vEndYOff = mMaxY
                    End If
                    vSegmentExists = YSegmentOnChart(vStartYOff, vEndYOff)
                Else
                    vSegmentExists = True
                End If
                If vSegmentExists Then
                    DrawVerticalEndSegmentWithUserOffset(pG, pPen, pXstop, pXstop, mUserEndXOffsetPixels, pTaskLineEndRadiusPixels, 0, CInt(sLinkLineArrowSizePixels), vStartYOff, vEndYOff, mUserEndXHandle)
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Drawing Relationship with Chamfer" & vbCrLf & ex.Message, vbExclamation)
            mDrawn = False
        End Try
    End Sub
    ''' <summary>
    ''' Clamps both ends to the page through ByRef and returns False only when the whole segment
    ''' lies at or beyond one edge. Clipping the start end, or dropping the whole segment, also
    ''' suppresses the predecessor handle, because that handle sits at the start end.
    ''' </summary>
    Private Function YSegmentOnChart(ByRef pStartY As Int32, ByRef pStopY As Int32) As Boolean
        'if the y segment is offpage return false
        Dim vOnPage As Boolean = False
        If pStartY <= mMinY And pStopY <= mMinY Then
            bDoNotDrawPredHandle = True
        ElseIf pStartY >= mMaxY And pStopY >= mMaxY Then
            bDoNotDrawPredHandle = True
        Else
            If pStartY < mMinY Then
                pStartY = mMinY
                bDoNotDrawPredHandle = True
            ElseIf pStartY > mMaxY Then
                pStartY = mMaxY
                bDoNotDrawPredHandle = True
            End If
            If pStopY < mMinY Then
                pStopY = mMinY
            ElseIf pStopY > mMaxY Then
                pStopY = mMaxY
            End If
            vOnPage = True
        End If
        Return vOnPage
    End Function
    ''' <summary>
    ''' Both ends move left by their user X offsets; a negative offset moves them right. When the
    ''' shifted ends are at least two chamfers apart, the midline is a four-point polyline. For
    ''' example, ends at 100 and 200, chamfer 5, midline 300 and start chamfer -5 give (100,295),
    ''' (105,300), (195,300) and (200,300+end chamfer).
    ''' </summary>
    Private Sub DrawHorizontalSegmentWithUserOffset(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXStart As Int32, ByVal pXStop As Int32, ByVal pMidPt As Int32, ByVal pXCham As Int32, ByVal pStartYCham As Int32, ByVal pEndYCham As Int32)
        'The mid pt depends on the relationship of the prime direction line to the succ task.  
        'the mid pt goes thru the mid point of the success id the prime direction line is to the left of succ id.  the mid pt goes thru the start point on succ x>pred x  goes to the left of succ start
        'mid pt goes thru the finish point on succ x<pred x,  goes to the right of succ finish
        'BUT when the middle point is over the pred or succ task, the link goes thru the mid pt and the length is 2 x mid pt
        'when the middle point coincides with the end day, the lines disappears up or down to the task and the only segment drawn it vertical.  This situation not handled in this subroutine

        Dim vSelectionZone As Int32
        Dim vXStartOffset As Int32 = pXStart - mUserStartXOffsetPixels
        Dim vXStopOffset As Int32 = pXStop - mUserEndXOffsetPixels
        ' When the shifted ends meet, only the joining piece is drawn. No Y handle and no
        ' selection zone are added for it.
        If vXStartOffset = vXStopOffset Then
            'Lines are short and both ends end in the same x location.  All three segments are virtical.  Both danglers from pred and succ are in the same direction
            pG.DrawLine(pPen, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
            If bCriticalLink Then
                pG.DrawLine(sPenLinkCritical, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
            End If
        ElseIf vXStartOffset < vXStopOffset Then 'the succ is to the right of the pred and the horiz line is left unchamfered
            'But if they overlap, then the line is two unchamfered lines diverging
            If vXStartOffset > vXStopOffset - (sLinkLineChamferSizePixels * 2) Then
                pG.DrawLine(pPen, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
                If bCriticalLink Then
                    pG.DrawLine(sPenLinkCritical, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
                End If
                Exit Sub
            End If
            Dim vPoint1 As New Point(vXStartOffset, pMidPt + pStartYCham)
            Dim vPoint2 As New Point(vXStartOffset + pXCham, pMidPt)
            Dim vPoint3 As New Point(vXStopOffset - pXCham, pMidPt)
            Dim vPoint4 As New Point(vXStopOffset, pMidPt + pEndYCham)
            Dim vPoint() As Point = {vPoint1, vPoint2, vPoint3, vPoint4}
            pG.DrawLines(pPen, vPoint)
            If bCriticalLink Then
                pG.DrawLines(sPenLinkCritical, vPoint)
            End If
            If mSelected Then
                DrawLinkUserYHandle(pG, vXStartOffset, vXStopOffset, pMidPt)
            End If
            vSelectionZone = vXStopOffset - vXStartOffset + sSelectionZoneOffset
            ' The zone is placed on mUserMidPtYPixels, which is the pMidPt the chamfer and
            ' non-chamfer drawers pass in. It is widened by one zone width so the ends can be
            ' clicked.
            mSelectionZones.Add(New Rectangle(vXStartOffset - sSelectionZoneOffsetHalf, mUserMidPtYPixels - sSelectionZoneOffsetHalf, vSelectionZone, sSelectionZoneOffset))
        ElseIf vXStartOffset > vXStopOffset Then 'the succ is to the left of the pred and the horiz line is right unchamfered
            'But if they overlap, then the line is two unchamfered lines diverging
            If vXStartOffset - (sLinkLineChamferSizePixels * 2) < vXStopOffset Then
                pG.DrawLine(pPen, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
                If bCriticalLink Then
                    pG.DrawLine(sPenLinkCritical, vXStartOffset, pMidPt + pStartYCham, vXStopOffset, pMidPt + pEndYCham)
                End If
                Exit Sub
            End If
            Dim vPoint1 As New Point(vXStartOffset, pMidPt + pStartYCham)
            Dim vPoint2 As New Point(vXStartOffset - pXCham, pMidPt)
            Dim vPoint3 As New Point(vXStopOffset + pXCham, pMidPt)
            Dim vPoint4 As New Point(vXStopOffset, pMidPt + pEndYCham)
            Dim vPoint() As Point = {vPoint1, vPoint2, vPoint3, vPoint4}
            pG.DrawLines(pPen, vPoint)
            If bCriticalLink Then
                pG.DrawLines(sPenLinkCritical, vPoint)
            End If
            If mSelected Then
                DrawLinkUserYHandle(pG, vXStartOffset, vXStopOffset, pMidPt)
            End If
            vSelectionZone = vXStartOffset - vXStopOffset + sSelectionZoneOffset
            mSelectionZones.Add(New Rectangle(vXStopOffset - sSelectionZoneOffsetHalf, mUserMidPtYPixels - sSelectionZoneOffsetHalf, vSelectionZone, sSelectionZoneOffset))
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Goes through the inch setters so that the pixel copies are zeroed as well.
    ''' </summary>
    Public Sub ResetUserOffsets()
        UserEndXOffsetInches = 0
        UserStartXOffsetInches = 0
        UserMidPtYOffsetInches = 0
        UserXOffsetInches = 0
        mUserOffsets = False

    End Sub
    ''' <summary>
    ''' Draws the vertical piece from the predecessor. With no X offset it is a single line. With an
    ''' offset it is a jog: a turnaround of pYStartOffset at the start, a diagonal over to pXStart
    ''' minus the offset, then a vertical line to pYstop. The diagonal's vertical run is the offset
    ''' itself, limited to half a row and to the remaining length. With an offset of 10 and a half
    ''' row of 8, the diagonal drops 8 px.
    ''' </summary>
    Private Sub DrawVerticalStartSegmentWithUserOffset(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXStart As Int32, ByVal pXStop As Int32, ByVal pXOffset As Int32, ByVal pXEndOffset As Int32, ByVal pYStartOffset As Int32, ByVal pYEndOffset As Int32, ByVal pYstart As Int32, ByVal pYstop As Int32, ByRef pSelectionHandle As Rectangle)
        'works with negative and positive offsets for both start directions and end directions
        Dim vOffsetXHandleLink As Int32
        Dim vSelectionZone As Rectangle
        Dim vShortSegmentTurnAround As Int32
        Dim vOffsetXHandleLinkY As Int32
        Dim vOffset As Int32
        Dim vRowHeightPixelsHalf As Int32 = mProject.mRowHeightPixelsHalf
        Try
            ' pXOffset is an Int32, so the Single offsets passed in are rounded to whole pixels
            ' before this test.
            If pXOffset = 0 Then 'Draw a single vertical segment
                pG.DrawLine(pPen, pXStart, pYstart, pXStart, pYstop)
                If bCriticalLink Then
                    pG.DrawLine(sPenLinkCritical, pXStart, pYstart, pXStart, pYstop)
                End If
                If mSelected Then
                    DrawLinkUserXHandle(pG, pXStart, pYstart, pYstop, pSelectionHandle)
                End If
                ' The selection zone is built with a positive height whichever way the line runs.
                If pYstart < pYstop Then 'down: start pred up down succ
                    vOffset = pYstop - pYstart
                    vSelectionZone = New Rectangle(pXStart - sSelectionZoneOffsetHalf, pYstart, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                    Exit Sub
                ElseIf pYstart > pYstop Then
                    vOffset = pYstart - pYstop
                    vSelectionZone = New Rectangle(pXStart - sSelectionZoneOffsetHalf, pYstop, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                    Exit Sub
                Else
                    Exit Sub 'Never occurs
                End If
            ElseIf pXOffset < 0 Then 'draw three segments   
                Dim vXStopOffset As Int32 = pXStop + pXEndOffset
                If pYstart > pYstop Then
                    ' Length left for the jog once the turnaround and end offsets are taken away.
                    ' The diagonal's height is capped by this value.
                    vOffset = pYstart - pYstop - pYStartOffset - pYEndOffset
                    vShortSegmentTurnAround = 0 - pYStartOffset
                    If 0 - pXOffset > vRowHeightPixelsHalf Then
                        vOffsetXHandleLinkY = 0 - vRowHeightPixelsHalf
                    Else
                        vOffsetXHandleLinkY = pXOffset  'this is negative
                    End If
                    If 0 - vOffsetXHandleLinkY > vOffset Then vOffsetXHandleLinkY = 0 - vOffset
                    vOffset = pYstart - pYstop + vOffsetXHandleLinkY
                    ' Selection zones are never shorter than one zone width, so very short jogs
                    ' can still be clicked.
                    If vOffset < sSelectionZoneOffset Then vOffset = sSelectionZoneOffset
                    vSelectionZone = New Rectangle(pXStart - pXOffset - sSelectionZoneOffsetHalf, pYstop, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                ElseIf pYstart < pYstop Then
                    vOffset = pYstop - pYstart - pYStartOffset - pYEndOffset
                    vShortSegmentTurnAround = pYStartOffset
                    If 0 - pXOffset > vRowHeightPixelsHalf Then
                        vOffsetXHandleLinkY = vRowHeightPixelsHalf
                    Else
                        vOffsetXHandleLinkY = 0 - pXOffset
                    End If
                    If vOffsetXHandleLinkY > vOffset Then vOffsetXHandleLinkY = vOffset
                    vOffset = pYstop - pYstart - vOffsetXHandleLinkY
                    If vOffset < sSelectionZoneOffset Then vOffset = sSelectionZoneOffset
                    vSelectionZone = New Rectangle(pXStart - pXOffset - sSelectionZoneOffsetHalf, pYstart + vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                Else
                    Exit Sub 'never occurs
                End If
            Else    'draw three segments, up first in both the start and end going to the right
                'A negative xdistance causes the offset figure to turn left down up left MINUS xoffset  For SFF patterns driven down
                'A negative xdistance causes the offset start pattern to turn left up  down left MINUS xoffset for SFF pattern driven up
                Dim vXStopOffset As Int32 = pXStop - pXEndOffset
                If pYstart > pYstop Then
                    vOffset = pYstart - pYstop - pYStartOffset - pYEndOffset
                    vShortSegmentTurnAround = 0 - pYStartOffset
                    If pXOffset > vRowHeightPixelsHalf Then
                        vOffsetXHandleLinkY = 0 - vRowHeightPixelsHalf
                    Else
                        vOffsetXHandleLinkY = 0 - pXOffset
                    End If
                    If 0 - vOffsetXHandleLinkY > vOffset Then vOffsetXHandleLinkY = 0 - vOffset
                    vOffset = pYstart - pYstop + vOffsetXHandleLinkY
                    If vOffset < sSelectionZoneOffset Then vOffset = sSelectionZoneOffset
                    vSelectionZone = New Rectangle(pXStart - pXOffset - sSelectionZoneOffsetHalf, pYstop, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                ElseIf pYstart < pYstop Then
                    vOffset = pYstop - pYstart - pYStartOffset - pYEndOffset
                    vShortSegmentTurnAround = pYStartOffset
                    If pXOffset > vRowHeightPixelsHalf Then
                        vOffsetXHandleLinkY = vRowHeightPixelsHalf
                    Else
                        vOffsetXHandleLinkY = pXOffset
                    End If
                    If vOffsetXHandleLinkY > vOffset Then vOffsetXHandleLinkY = vOffset
                    vOffset = pYstop - pYstart - vOffsetXHandleLinkY
                    If vOffset < sSelectionZoneOffset Then vOffset = sSelectionZoneOffset
                    vSelectionZone = New Rectangle(pXStart - pXOffset - sSelectionZoneOffsetHalf, pYstart + vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                    mSelectionZones.Add(vSelectionZone)
                Else
                    Exit Sub 'never occurs
                End If
            End If
            vOffsetXHandleLink = pYstart + vShortSegmentTurnAround
            ' Points 0 and 1 are the same. The polyline starts at the turnaround point and not at
            ' pYstart itself.
            Dim vPointArray As Point() = New Point(3) {}
            vPointArray(0) = New Point(pXStart, vOffsetXHandleLink)
            vPointArray(1) = New Point(pXStart, vOffsetXHandleLink)
            vPointArray(2) = New Point(pXStart - pXOffset, vOffsetXHandleLink + vOffsetXHandleLinkY)
            vPointArray(3) = New Point(pXStart - pXOffset, pYstop)
            If mSelected Then
                DrawLinkUserXHandle(pG, pXStart - pXOffset, pYstart, pYstop, pSelectionHandle)
            End If
            pG.DrawLines(pPen, vPointArray)
            If bCriticalLink Then
                pG.DrawLines(sPenLinkCritical, vPointArray)
            End If

        Catch ex As Exception
            MsgBox("Error Drawing Relationship with User X Offset" & vbCrLf & ex.Message, vbExclamation)
            mDrawn = False
        End Try

    End Sub

    ''' <summary>
    ''' Draws the vertical piece into the successor, the mirror of
    ''' DrawVerticalStartSegmentWithUserOffset: it leaves the midline at pXStart minus the user
    ''' offset and, with an offset, jogs back over to pXStop on a diagonal no taller than half a row,
    ''' then runs into the successor and ends in the arrowhead. pYEndOffset is the room left for the
    ''' arrow at pYstop. The arrow's box becomes the successor handle.
    ''' </summary>
    Private Sub DrawVerticalEndSegmentWithUserOffset(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXStart As Int32, ByVal pXStop As Int32, ByVal pXOffset As Int32, ByVal pXEndOffset As Int32, ByVal pYStartOffset As Int32, ByVal pYEndOffset As Int32, ByVal pYstart As Int32, ByVal pYstop As Int32, ByRef pSelectionHandle As Rectangle)
        Dim vDirection As Int32
        Dim vLength As Int32
        Dim vOffsetXHandleLinkY As Int32
        Dim vYLineEnd As Int32
        Dim vXMidline As Int32 = pXStart - pXOffset
        Dim vRowHeightPixelsHalf As Int32 = mProject.mRowHeightPixelsHalf
        Try
            If pYstart = pYstop Then Exit Sub
            ' Down into the top of the successor, or up into its bottom.
            If pYstart < pYstop Then vDirection = 1 Else vDirection = -1
            vLength = Math.Abs(pYstop - pYstart) - pYStartOffset - pYEndOffset
            If vLength < 0 Then vLength = 0
            vYLineEnd = pYstop - vDirection * pYEndOffset

            If pXOffset = 0 Then
                pG.DrawLine(pPen, pXStop, pYstart + vDirection * pYStartOffset, pXStop, vYLineEnd)
                If bCriticalLink Then
                    pG.DrawLine(sPenLinkCritical, pXStop, pYstart + vDirection * pYStartOffset, pXStop, vYLineEnd)
                End If
            Else
                vOffsetXHandleLinkY = Math.Abs(pXOffset)
                If vOffsetXHandleLinkY > vRowHeightPixelsHalf Then vOffsetXHandleLinkY = vRowHeightPixelsHalf
                If vOffsetXHandleLinkY > vLength Then vOffsetXHandleLinkY = vLength
                Dim vPointArray As Point() = New Point(2) {}
                vPointArray(0) = New Point(vXMidline, pYstart + vDirection * pYStartOffset)
                vPointArray(1) = New Point(vXMidline, vYLineEnd - vDirection * vOffsetXHandleLinkY)
                vPointArray(2) = New Point(pXStop, vYLineEnd)
                pG.DrawLines(pPen, vPointArray)
                If bCriticalLink Then
                    pG.DrawLines(sPenLinkCritical, vPointArray)
                End If
            End If
            If mSelected Then
                DrawLinkUserXHandle(pG, vXMidline, pYstart, vYLineEnd, pSelectionHandle)
            End If

            ' The zone runs along the part at the midline X, never shorter than one zone width.
            Dim vZoneHeight As Int32 = Math.Abs(vYLineEnd - pYstart)
            If vZoneHeight < sSelectionZoneOffset Then vZoneHeight = sSelectionZoneOffset
            mSelectionZones.Add(New Rectangle(vXMidline - sSelectionZoneOffsetHalf, Math.Min(pYstart, vYLineEnd), sSelectionZoneOffset, vZoneHeight))

            ' Arrowhead as a closed triangle pointing along the line: the tip at pYstop, the back
            ' corners two arrow sizes back and one arrow size to either side, as for the same-row
            ' arrow.
            mArrowPoints = New PointF() {New PointF(CSng(pXStop), CSng(pYstop)), _
                                          New PointF(pXStop - sLinkLineArrowSizePixels, pYstop - vDirection * sLinkLineArrow2xSizePixels), _
                                          New PointF(pXStop + sLinkLineArrowSizePixels, pYstop - vDirection * sLinkLineArrow2xSizePixels), _
                                          New PointF(CSng(pXStop), CSng(pYstop))}
            pG.FillPolygon(MyLinkBrush, mArrowPoints)
            If bCriticalLink Then
                pG.DrawPolygon(sPenLinkCritical, mArrowPoints)
            End If
            ' The successor handle is the arrow's box, placed by the side offset Draw3 chose for
            ' the link type.
            mArrowHandle = New Rectangle(pXStop + mArrowHandleLeft, CInt(Math.Min(pYstop, pYstop - vDirection * sLinkLineArrow2xSizePixels)), CInt(sLinkLineArrow2xSizePixels), CInt(sLinkLineArrow2xSizePixels))
            mLinkSuccessorHandle = mArrowHandle

        Catch ex As Exception
            MsgBox("Error Drawing Relationship End with User X Offset" & vbCrLf & ex.Message, vbExclamation)
            mDrawn = False
        End Try
    End Sub

    ''' <summary>
    ''' Link between tasks at the same X, one above the other: a single vertical run shifted by the
    ''' user X offset (mUserXOffsetPixels) with the same jog as the end segment, ending in the arrow.
    ''' Its handle is mUserXHandle.
    ''' </summary>
    Private Sub DrawVerticalLinkLineWithUserOffset(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pXstop As Int32, ByVal pYstart As Int32, ByVal pYstop As Int32)
        DrawVerticalEndSegmentWithUserOffset(pG, pPen, pXstart, pXstop, CInt(mUserXOffsetPixels), 0, 0, CInt(sLinkLineArrowSizePixels), pYstart, pYstop, mUserXHandle)
    End Sub

    ''' <summary>
    ''' Square handle centred on a vertical piece at pX, halfway between pYstart and pYstop. The
    ''' rectangle is handed back through pSelectionHandle for the hit tests.
    ''' </summary>
    Private Sub DrawLinkUserXHandle(ByVal pG As Graphics, ByVal pX As Int32, ByVal pYstart As Int32, ByVal pYstop As Int32, ByRef pSelectionHandle As Rectangle)
        pSelectionHandle = New Rectangle(pX - sLinkLineHandleHalfSizePixels, MidPoint(pYstart, pYstop) - sLinkLineHandleHalfSizePixels, _
                                         sLinkLineHandleSizePixels, sLinkLineHandleSizePixels)
        pG.DrawRectangle(MyLinkPenOffset, pSelectionHandle)
    End Sub

    ''' <summary>
    ''' Square handle centred on the midline, halfway between its two ends. Dragging it moves the
    ''' midline (mUserMidPtYHandle).
    ''' </summary>
    Private Sub DrawLinkUserYHandle(ByVal pG As Graphics, ByVal pXStart As Int32, ByVal pXStop As Int32, ByVal pMidPt As Int32)
        mUserMidPtYHandle = New Rectangle(MidPoint(pXStart, pXStop) - sLinkLineHandleHalfSizePixels, pMidPt - sLinkLineHandleHalfSizePixels, _
                                          sLinkLineHandleSizePixels, sLinkLineHandleSizePixels)
        pG.DrawRectangle(MyLinkPenOffset, mUserMidPtYHandle)
    End Sub

    ''' <summary>
    ''' Handle at the link start on the predecessor, between the two arrow offsets Draw3 worked out
    ''' (on the side of the bar the link leaves), at the Y SetYEndPoints set.
    ''' </summary>
    Private Sub DrawPredHandle(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pXstop As Int32, ByVal pArrowOffset1 As Int32, ByVal pArrowOffset2 As Int32)
        mLinkPredecessorHandle = New Rectangle(pArrowOffset1, mLinkPredecessorHandleYstart, pArrowOffset2 - pArrowOffset1, sLinkLineHandleSizePixels)
        pG.DrawRectangle(pPen, mLinkPredecessorHandle)
    End Sub

    ''' <summary>
    ''' Same three-piece layout as the chamfered version, but with no page clamping and no chamfers.
    ''' </summary>
    Private Sub DrawLinkLineWithOutChamfer3(ByVal pG As Graphics, ByVal pPen As Pen, ByVal pXstart As Int32, ByVal pYstart As Int32, ByVal pMidPt As Int32, ByVal pXstop As Int32, ByVal pYstop As Int32, pTaskLineEndRadiusPixels As Int32)
        ' This changes the end cap on the Pen passed in, which is one of the shared pens. The
        ' change stays in effect for every later user of that Pen.
        pPen.EndCap = LineCap.Flat
        bDoNotDrawPredHandle = False

        If pXstart < pXstop Then 'predecessor is left of succesor  start up from pred to midline, across and let down red to succ. Broken at offpage midline

            DrawVerticalStartSegmentWithUserOffset(pG, pPen, pXstart, pXstart, mUserStartXOffsetPixels, 0, sLinkLineHandleSizePixels, 0, pYstart, pMidPt, mUserStartXHandle)
            DrawHorizontalSegmentWithUserOffset(pG, pPen, pXstart, pXstop, pMidPt, 0, 0, 0)
            DrawVerticalEndSegmentWithUserOffset(pG, pPen, pXstop, pXstop, mUserEndXOffsetPixels, pTaskLineEndRadiusPixels, 0, CInt(sLinkLineArrowSizePixels), pMidPt, pYstop, mUserEndXHandle)
        ElseIf pXstart = pXstop Then 'task is either directly above or below the precdecessor.  There is no horiz line to the midpt.  vertical segment drrawn, line to succ, vert segment drawn
            If pYstart = pYstop Then
                'draw a single line and arrow
                Dim vXstopHorizLine As Int32 = pXstart - sLinkLineHandleSizePixels
                Dim vYstopHorizLine As Int32 = pYstart - sLinkLineHandleSizePixels
                Dim vLinePts(1) As Point
                vLinePts(0) = New Point(vXstopHorizLine, vYstopHorizLine)
                vLinePts(1) = New Point(pXstop, vYstopHorizLine)
                pG.DrawLines(pPen, vLinePts)
                bDoNotDrawPredHandle = True
                mSelectionZones.Add(New Rectangle(vXstopHorizLine - sSelectionZoneOffsetHalf, vYstopHorizLine - sSelectionZoneOffsetHalf, sSelectionZoneOffset, sSelectionZoneOffset))
                mArrowPoints = New PointF() {New PointF(CSng(pXstop), CSng(vYstopHorizLine)), New PointF(pXstop - sLinkLineArrow2xSizePixels, vYstopHorizLine - sLinkLineArrowSizePixels), New PointF(pXstop - sLinkLineArrow2xSizePixels, vYstopHorizLine + sLinkLineArrowSizePixels), New PointF(CSng(pXstop), CSng(vYstopHorizLine))}
                pG.FillPolygon(MyLinkBrush, mArrowPoints)
            Else
                DrawVerticalLinkLineWithUserOffset(pG, pPen, pXstart, pXstop, pYstart, pYstop)
                Exit Sub
            End If
        Else 'pred x is > than the pxstop
            'mlinkmidptypixels does not contain a user offset from inline with the pred or succ task
            'All points are on the page.  the place where they are off the page has been trimmed and the pen is created
            DrawVerticalStartSegmentWithUserOffset(pG, pPen, pXstart, pXstart, mUserStartXOffsetPixels, 0, sLinkLineHandleSizePixels, 0, pYstart, pMidPt, mUserStartXHandle)
            DrawHorizontalSegmentWithUserOffset(pG, pPen, pXstart, pXstop, pMidPt, 0, 0, 0)
            DrawVerticalEndSegmentWithUserOffset(pG, pPen, pXstop, pXstop, mUserEndXOffsetPixels, pTaskLineEndRadiusPixels, 0, CInt(sLinkLineArrowSizePixels), pMidPt, pYstop, mUserEndXHandle)
        End If
    End Sub

    ''' <summary>
    ''' Selection zone for the vertical piece when it is moved by the user X offset. The jog height
    ''' is limited to half a row. A positive offset shortens the zone by twice the jog, and a
    ''' negative one lengthens it.
    ''' </summary>
    Private Sub AddSelectionZonesWithUserXOffset(ByVal pG As Graphics, ByVal pXstart As Int32, ByVal pXstop As Int32, ByVal pYStart As Int32, ByVal pYStop As Int32)
        Dim vOffset As Int32
        Dim vSelectionZone As Rectangle
        Dim vOffsetXHandleLinkY As Int32    'Link horiz below pred and is offset for selection puposes to vert link
        Dim vRowHeightPixelsHalf As Int32 = mProject.mRowHeightPixelsHalf
        If mUserXOffsetPixels = 0 Then
            If pYStart < pYStop Then
                vOffset = pYStop - pYStart
                vSelectionZone = New Rectangle(pXstart - sSelectionZoneOffsetHalf, pYStart, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            ElseIf pYStart > pYStop Then
                vOffset = pYStart - pYStop
                vSelectionZone = New Rectangle(pXstart - sSelectionZoneOffsetHalf, pYStop, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            Else
                Exit Sub
            End If
        ElseIf mUserXOffsetPixels < 0 Then
            If pYStart < pYStop Then
                If -mUserXOffsetPixels > vRowHeightPixelsHalf Then
                    vOffsetXHandleLinkY = 0 - vRowHeightPixelsHalf
                Else
                    vOffsetXHandleLinkY = mUserXOffsetPixels
                End If
                vOffset = pYStop - pYStart + (vOffsetXHandleLinkY * 2)
                vSelectionZone = New Rectangle(pXstart - mUserXOffsetPixels - sSelectionZoneOffsetHalf, pYStart - vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            Else
                If -mUserXOffsetPixels > vRowHeightPixelsHalf Then
                    vOffsetXHandleLinkY = 0 - vRowHeightPixelsHalf
                Else
                    vOffsetXHandleLinkY = mUserXOffsetPixels
                End If
                vOffset = pYStart - pYStop + (vOffsetXHandleLinkY * 2)
                vSelectionZone = New Rectangle(pXstart - mUserXOffsetPixels - sSelectionZoneOffsetHalf, pYStop - vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            End If
        Else
            If pYStart < pYStop Then
                If mUserXOffsetPixels > vRowHeightPixelsHalf Then
                    vOffsetXHandleLinkY = vRowHeightPixelsHalf
                Else
                    vOffsetXHandleLinkY = mUserXOffsetPixels
                End If
                vOffset = pYStop - pYStart - (vOffsetXHandleLinkY * 2)
                vSelectionZone = New Rectangle(pXstart - mUserXOffsetPixels - sSelectionZoneOffsetHalf, pYStart + vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            Else
                If mUserXOffsetPixels > vRowHeightPixelsHalf Then
                    vOffsetXHandleLinkY = vRowHeightPixelsHalf
                Else
                    vOffsetXHandleLinkY = mUserXOffsetPixels
                End If
                vOffset = pYStart - pYStop - (vOffsetXHandleLinkY * 2)
                vSelectionZone = New Rectangle(pXstart - mUserXOffsetPixels - sSelectionZoneOffsetHalf, pYStop + vOffsetXHandleLinkY, sSelectionZoneOffset, vOffset)
                mSelectionZones.Add(vSelectionZone)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a horizontal zone along the user midline, widened by one zone width, plus a vertical
    ''' zone from each end to the midline. Equal ends add nothing.
    ''' </summary>
    Public Sub AddSelectionZonesWithUserYOffset(ByVal pG As Graphics, ByVal pXstart As Int32, ByVal pXstop As Int32)
        Dim vLinkHorizontal As Int32
        Dim vOffsetXHandleLinkY As Int32
        Dim vSelectionZone As Rectangle
        'all 3 link segments
        If pXstart < pXstop Then
            vLinkHorizontal = pXstop - pXstart + sSelectionZoneOffset
            vSelectionZone = New Rectangle(pXstart - sSelectionZoneOffsetHalf, mUserMidPtYPixels - sSelectionZoneOffsetHalf, vLinkHorizontal, sSelectionZoneOffset)
            mSelectionZones.Add(vSelectionZone)
        ElseIf pXstart > pXstop Then
            vLinkHorizontal = pXstart - pXstop + sSelectionZoneOffset
            vSelectionZone = New Rectangle(pXstop - sSelectionZoneOffsetHalf, mUserMidPtYPixels - sSelectionZoneOffsetHalf, vLinkHorizontal, sSelectionZoneOffset)
            mSelectionZones.Add(vSelectionZone)
        Else
            Exit Sub 'really never occurs
        End If
        If mUserMidPtYPixels > mLinkYStartPixels Then 'pred down  succ up
            vOffsetXHandleLinkY = mUserMidPtYPixels - mLinkYStartPixels
            vSelectionZone = New Rectangle(pXstart - sSelectionZoneOffsetHalf, mLinkYStartPixels, sSelectionZoneOffset, vOffsetXHandleLinkY)
            mSelectionZones.Add(vSelectionZone)
        ElseIf mUserMidPtYPixels < mLinkYStartPixels Then ' pred up succ down
            vOffsetXHandleLinkY = mLinkYStartPixels - mUserMidPtYPixels
            vSelectionZone = New Rectangle(pXstart - sSelectionZoneOffsetHalf, mUserMidPtYPixels, sSelectionZoneOffset, vOffsetXHandleLinkY)
            mSelectionZones.Add(vSelectionZone)
        End If
        If mUserMidPtYPixels > mLinkYEndPixels Then 'pred down  succ up
            vOffsetXHandleLinkY = mUserMidPtYPixels - mLinkYEndPixels
            vSelectionZone = New Rectangle(pXstop - sSelectionZoneOffsetHalf, mLinkYEndPixels, sSelectionZoneOffset, vOffsetXHandleLinkY)
            mSelectionZones.Add(vSelectionZone)
        ElseIf mUserMidPtYPixels < mLinkYEndPixels Then 'pred up succ down
            vOffsetXHandleLinkY = mLinkYEndPixels - mUserMidPtYPixels
            vSelectionZone = New Rectangle(pXstop - sSelectionZoneOffsetHalf, mUserMidPtYPixels, sSelectionZoneOffset, vOffsetXHandleLinkY)
            mSelectionZones.Add(vSelectionZone)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds every pixel offset from the stored inches, which are the source of truth when the
    ''' resolution changes.
    ''' </summary>
    Public Sub UpdateMidPtOffset()
        'called from before the program saves itself and if selected link dialog box makes some changes.  Link correclty displayed after program updates
        mUserMidPtYOffsetPixels = mUserMidPtYOffsetInches * sPixelsYPerInch
        mUserXOffsetPixels = mUserXOffsetInches * sPixelsXPerInch
        mUserStartXOffsetPixels = mUserStartXOffsetInches * sPixelsXPerInch
        mUserEndXOffsetPixels = mUserEndXOffsetInches * sPixelsXPerInch

    End Sub
    ''' <summary>
    ''' Sets the Y of the horizontal middle segment. It must run before SetYEndPoints, because that
    ''' routine picks which side of each bar the line leaves by comparing mUserMidPtYPixels with
    ''' StartY and StopY.
    ''' </summary>
    Private Sub SetYMidPoints(ByVal pXstart As Int32, ByVal pXstop As Int32)
        StartY = Predecessor.YCenter 'Chart Start yoffset has already been added to y starts for the bars above 
        StopY = Successor.YCenter
        ' When both tasks share a row, the midline sits above the row. It is raised by the bar end
        ' radius, the top link offset and the up-over offset, so the line can jump over the bars
        ' in between.
        If StartY = StopY Then
            LinkMidPtYPixels = CInt(StartY - mPredecessor.Properties.TaskLineEndRadiusPixels - sLinkOffsetFromTaskTopPixels - sLinkLineUpOverOffsetPixels)
        Else
            mDeltaY = CInt(StopY - StartY)
            ' Otherwise the midline is halfway between the two bar centers. Integer division
            ' rounds toward zero.
            LinkMidPtYPixels = StartY + (mDeltaY \ 2)
            If mDeltaY < 0 Then mDeltaY = 0 - mDeltaY 'make dela positive
        End If

        Try


            ' For links spanning more than one row that the user has not offset, the midline is
            ' moved off the row centers. Example with 20 px rows: rows 3 and 7 have centers 70 and
            ' 150, so the midpoint is 110, which is the center of row 5. The even row gap
            ' subtracts 10 and puts the line on 100, a row boundary. An odd gap already lands on a
            ' boundary and is only nudged up by 0.06 inch, about 6 px at 96 DPI.
            If mDeltaY > mProject.mRowHeightPixels Then
                If Not mUserOffsets Then
                    'link line has more than one row in middle
                    Dim vPredChartRowNumber As Int32 = mPredecessor.ChartRow.ID
                    Dim vSuccChartRowNumber As Int32 = mSuccessor.ChartRow.ID
                    Dim vChartRowDelta As Int32 = Math.Abs(vPredChartRowNumber - vSuccChartRowNumber)
                    If vChartRowDelta > 1 Then
                        If vChartRowDelta Mod 2 = 0 Then   'for chart rows the 2nd factor is ignored but is needed for when bands are involved
                            LinkMidPtYPixels = mLinkMidPtYPixels - mProject.mRowHeightPixelsHalf
                        Else
                            LinkMidPtYPixels = mLinkMidPtYPixels - (0.06 * sPixelsYPerInch) 'center between the two rows
                        End If
                    End If
                End If
            End If
            ' When both ends share the same X, the user's vertical offset is ignored and the
            ' midline stays at the computed point.
            If pXstart = pXstop Then
                UserMidPtYPixels = LinkMidPtYPixels
            Else
                UserMidPtYPixels = CInt(LinkMidPtYPixels - mUserMidPtYOffsetPixels)
            End If

            ' Keeps the midline at least two handle sizes clear of the predecessor bar. A midline
            ' below the bar center is pushed under the bar, and one inside the band above the bar
            ' is pushed above it.
            If mUserMidPtYPixels < mPredecessor.YBottom() + sLinkLineHandle2xSizePixels Then
                If mUserMidPtYPixels > StartY Then
                    UserMidPtYPixels = mPredecessor.YBottom() + sLinkLineHandle2xSizePixels
                ElseIf mUserMidPtYPixels > mPredecessor.YTop() - sLinkLineHandle2xSizePixels Then
                    UserMidPtYPixels = mPredecessor.YTop() - sLinkLineHandle2xSizePixels
                End If
            End If
            ' The same clearance applies at the successor. Two arrow sizes are added so the
            ' arrowhead does not overlap the bar.
            If mUserMidPtYPixels < mSuccessor.YBottom() + sLinkLineHandle2xSizePixels + sLinkLineArrow2xSizePixels Then
                If mUserMidPtYPixels > StopY Then
                    UserMidPtYPixels = CInt(mSuccessor.YBottom() + sLinkLineHandle2xSizePixels + sLinkLineArrow2xSizePixels)
                ElseIf mUserMidPtYPixels > mSuccessor.YTop() - sLinkLineHandle2xSizePixels - sLinkLineArrow2xSizePixels Then
                    UserMidPtYPixels = CInt(mSuccessor.YTop() - sLinkLineHandle2xSizePixels - sLinkLineArrow2xSizePixels)
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads back through inches, so the value follows the current resolution. CInt rounds to the
    ''' nearest pixel.
    ''' </summary>
    Private Property LinkMidPtYPixels() As Int32
        Get
            Return CInt(mLinkMidPtYInches * sPixelsYPerInch)
        End Get
        Set(ByVal pValue As Int32)
            mLinkMidPtYPixels = pValue
            If sPixelsYPerInch <> 0 Then
                mLinkMidPtYInches = pValue / sPixelsYPerInch
            Else
                mLinkMidPtYInches = 0
            End If
        End Set
    End Property
    ''' <summary>
    ''' Inches are held in an Int32 here, so the getter only returns whole-inch steps. For example,
    ''' 150 px at 96 DPI stores 2 and reads back as 192. The drawing code reads the
    ''' mUserMidPtYPixels field, which keeps the exact pixel value set here.
    ''' </summary>
    Private Property UserMidPtYPixels() As Int32
        Get
            Return CInt(mUserMidPtYInches * sPixelsYPerInch)
        End Get
        Set(ByVal pValue As Int32)
            mUserMidPtYPixels = pValue
            If sPixelsYPerInch <> 0 Then
                mUserMidPtYInches = CInt(pValue / sPixelsYPerInch)
            Else
                mUserMidPtYInches = 0
            End If
        End Set
    End Property
    ''' <summary>
    ''' Chooses the side of each bar the line leaves from. A midline below the bar center starts
    ''' below the bar, and one above it starts above. The chamfer sign is set to point toward the
    ''' midline, so that DrawHorizontalSegmentWithUserOffset bends each end the correct way.
    ''' </summary>
    Private Sub SetYEndPoints(ByVal pChartStartYoffset As Int32)
        'Two values to be added to the task y points.  One for chart y offset of the task rows.  The other is a user setting to adjust the task line up/dow offset from the task.
        If mUserMidPtYPixels > StartY Then 'pred down  succ up
            mLinkYStartPixels = CInt(StartY + mPredecessor.Properties.TaskLineEndRadiusPixels + sLinkOffsetFromTaskBottomPixels)
            ' The predecessor handle Y includes the chart start offset, but mLinkYStartPixels does
            ' not yet. DrawLinkLine3 adds that offset later.
            mLinkPredecessorHandleYstart = mLinkYStartPixels + pChartStartYoffset
            mStartYChamfer = 0 - sLinkLineChamferSizePixels
        Else    ' pred up succ down
            mLinkYStartPixels = CInt(StartY - mPredecessor.Properties.TaskLineEndRadiusPixels - sLinkOffsetFromTaskTopPixels)
            ' Above the bar, the handle is shifted up by its own size so it sits fully above the
            ' line start instead of straddling it.
            mLinkPredecessorHandleYstart = mLinkYStartPixels - sLinkLineHandleSizePixels + pChartStartYoffset
            mStartYChamfer = sLinkLineChamferSizePixels
        End If

        If mUserMidPtYPixels > StopY Then 'pred down  succ up  stopy is y of task top.
            mLinkYEndPixels = CInt(StopY + mSuccessor.Properties.TaskLineEndRadiusPixels + sLinkOffsetFromTaskTopPixels)
            mEndYChamfer = 0 - sLinkLineChamferSizePixels
        Else
            mLinkYEndPixels = CInt(StopY - mSuccessor.Properties.TaskLineEndRadiusPixels - sLinkOffsetFromTaskBottomPixels)
            mEndYChamfer = sLinkLineChamferSizePixels
        End If
    End Sub

    ''' <summary>
    ''' A link is skipped only when both of its days lie on the same side outside the chart's day
    ''' range. A missing day also skips it.
    ''' </summary>
    Private Function LinkDaysOnPage(ByVal pDay1 As cCalendarDay, ByVal pDay2 As cCalendarDay, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Boolean
        If pDay1 Is Nothing Or pDay2 Is Nothing Then Return False
        If pDay1 < pChartStartDay And pDay2 < pChartStartDay Then Return False
        If pDay1 > pChartEndDay And pDay2 > pChartEndDay Then Return False
        Return True

    End Function
    ''' <summary>
    ''' Returns the Y where the line to a predecessor that cannot be seen should end, relative to
    ''' the visible successor. The result is estimated from row counts and band positions and
    ''' clamped to the page or chart range. Example: a successor row center of 300 with the
    ''' predecessor 3 rows above and 20 px rows gives 240, plus the page offset.
    ''' </summary>
    Public Function PredHiddenYLocRelativeToVisibleSuccYLoc(ByVal pPredecessor As cTask, ByVal pSuccessor As cTask, ByVal pYoffset As Int32, ByVal pMaxY As Int32, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Int32
        'CASO: pred band over succ band and the pred task is on page but off row and succ task is visible but off page.  Implies at least three bands up
        'Pred Row is over the succ row; Succ Row lower than pred row by some amount
        'call stack has original predecessor as pPredecessor
        Dim vTmpPredJLoc As Int32
        Dim vRowHeightP As Single = mProject.mRowHeightPixels
        Dim vPred As cTask = pPredecessor

        If sPrinting Then
            Dim vTaskIsOnPage As Boolean = TaskOnPage(pPredecessor, pChartStartDay, pChartEndDay) 'This is an estimate.
            If vTaskIsOnPage Then
                If vPred.ChartRow.ID < pSuccessor.ChartRow.ID Then
                    vTmpPredJLoc = CInt(pSuccessor.ChartRow.DisplayRowCenter - ((pSuccessor.ChartRow.ID - vPred.ChartRow.ID) * vRowHeightP) + pSuccessor.PageOffset) 'PRED IS ABOVE SUCC.  LINE COMES FROM TOP of SUCC
                Else
                    vTmpPredJLoc = CInt(pSuccessor.ChartRow.DisplayRowCenter + ((vPred.ChartRow.ID - pSuccessor.ChartRow.ID) * vRowHeightP) + pSuccessor.PageOffset)  'pred is below succ.  line comes from bottom of succ
                End If
                Return vTmpPredJLoc
            Else
                If vPred.Band.Equals(pSuccessor.Band) Then
                    If vPred.ChartRow.ID > pSuccessor.ChartRow.ID Then
                        'pred is below succ. THE PRED IS NEVER HEIGHER THAN THE SUCC AND HERE THE LINE COMES INTO THE BOTTOM OF SUCC
                        vTmpPredJLoc = CInt(pSuccessor.ChartRow.DisplayRowCenter + ((vPred.ChartRow.ID - pSuccessor.ChartRow.ID) * vRowHeightP) + pSuccessor.PageOffset)
                    ElseIf vPred.ChartRow.ID < pSuccessor.ChartRow.ID Then
                        'pred is hidden above the succ and the line comes into the top of succ
                        vTmpPredJLoc = CInt(pSuccessor.ChartRow.DisplayRowTop - ((pSuccessor.ChartRow.ID - vPred.ChartRow.ID) * vRowHeightP) + pSuccessor.PageOffset)
                    Else
                        vTmpPredJLoc = pSuccessor.ChartRow.DisplayRowTop + pSuccessor.PageOffset
                    End If
                Else
                    If TaskIsOnPageWithBand(pSuccessor, vPred.Band) Then
                        If vPred.ChartRow.DisplayRowTop > pSuccessor.ChartRow.DisplayRowTop Then
                            vTmpPredJLoc = vPred.ChartRow.DisplayRowBottom + pSuccessor.PageOffset
                        ElseIf vPred.ChartRow.DisplayRowTop = pSuccessor.ChartRow.DisplayRowTop Then
                            vTmpPredJLoc = vPred.ChartRow.DisplayRowCenter + pSuccessor.PageOffset
                        Else
                            vTmpPredJLoc = vPred.ChartRow.DisplayRowTop + pSuccessor.PageOffset
                        End If
                    Else
                        'this code was originally written when the pred and succ tasks are both offpage, the link comes from the left and ends at the left
                        vTmpPredJLoc = YlocForTaskOffPage(pSuccessor, pPredecessor, pYoffset, pMaxY)
                    End If
                End If
                If vTmpPredJLoc < pYoffset Then
                    vTmpPredJLoc = pYoffset + pSuccessor.PageOffset
                ElseIf vTmpPredJLoc > pMaxY Then
                    vTmpPredJLoc = pMaxY
                End If
                Return vTmpPredJLoc
            End If
        Else
            If vPred.Band.Equals(pSuccessor.Band) Then
                If vPred.ChartRow.IsVisible Then
                    vTmpPredJLoc = CInt(vPred.TaskLineYLoc + pSuccessor.PageOffset)
                ElseIf vPred.ChartRow.ID > pSuccessor.ChartRow.ID Then
                    vTmpPredJLoc = pMaxY 'offpage
                ElseIf vPred.ChartRow.Equals(pSuccessor.ChartRow) Then 'this is diferent than the IsVisible test.  it test for two rows in the same band having the same chartrow, test below tests for two band rows sharing chartrow 
                    vTmpPredJLoc = CInt(vPred.TaskLineYLoc + pSuccessor.PageOffset) 'essentially should not happen BUT does when chartrows have rowsdeep of > 1 and 2 or more rows of the chart share the same row
                Else
                    vTmpPredJLoc = vPred.BandYLoc + pYoffset + pSuccessor.PageOffset
                End If
            Else
                If Not vPred.Band.IsVisible Then
                    If Not vPred.Band.IsExpanded Then
                        If vPred.Band.ID < mSuccessor.Band.ID Then
                            vTmpPredJLoc = 0 + pYoffset + pSuccessor.PageOffset
                        ElseIf vPred.Band.ID = pSuccessor.Band.ID Then
                            vTmpPredJLoc = CInt(vPred.TaskLineYLoc + pSuccessor.PageOffset)
                        Else
                            vTmpPredJLoc = pMaxY
                        End If
                    Else
                        vTmpPredJLoc = vPred.BandYLoc + pYoffset + pSuccessor.PageOffset
                    End If
                Else
                    If vPred.ChartRow.IsVisible Then
                        vTmpPredJLoc = CInt(vPred.TaskLineYLoc + pSuccessor.PageOffset)
                    Else
                        If vPred.Band.IsExpanded Then
                            If vPred.ChartRow.DisplayRowTop > pSuccessor.ChartRow.DisplayRowTop Then
                                vTmpPredJLoc = vPred.ChartRow.DisplayRowBottom + pSuccessor.PageOffset
                            ElseIf vPred.ChartRow.DisplayRowTop = pSuccessor.ChartRow.DisplayRowTop Then
                                vTmpPredJLoc = vPred.ChartRow.DisplayRowCenter + pSuccessor.PageOffset
                            Else
                                vTmpPredJLoc = vPred.ChartRow.DisplayRowTop + pSuccessor.PageOffset
                            End If
                        Else
                            vTmpPredJLoc = vPred.BandYLoc + pYoffset + pSuccessor.PageOffset
                        End If
                    End If
                End If
            End If
            vPred = Nothing

            If vTmpPredJLoc < pYoffset Then vTmpPredJLoc = pYoffset
            If vTmpPredJLoc > pMaxY Then vTmpPredJLoc = pMaxY
            Return vTmpPredJLoc

        End If


    End Function
    ''' <summary>
    ''' True only when the task's first or last print page falls inside the band's page range. A
    ''' task whose pages run past both ends of the band's range returns False.
    ''' </summary>
    Private Function TaskIsOnPageWithBand(ByVal pTask As cTask, ByVal pBand As cBand) As Boolean
        'This is not an exact test.  Page spans for pred are just what they are for the paged band which is number of the first non coordinator band plus the last.  
        'But due to collapsed bands the band could stretch for more pages.
        'It can totally wrong (link warning) but is done this way primarily due to collapsed bands and their page span changes
        If (pTask.PrintPageNumberStart >= pBand.PrintPageNumberStart And pTask.PrintPageNumberStart <= pBand.PrintPageNumberFinish) Or (pTask.PrintPageNumberFinish >= pBand.PrintPageNumberStart And pTask.PrintPageNumberFinish <= pBand.PrintPageNumberFinish) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function TaskIsOnPageWithTask(ByVal pTask1 As cTask, ByVal pTask2 As cTask) As Boolean
        If (pTask1.PrintPageNumberStart >= pTask2.PrintPageNumberStart And pTask1.PrintPageNumberStart <= pTask2.PrintPageNumberFinish) Or (pTask1.PrintPageNumberFinish >= pTask2.PrintPageNumberStart And pTask1.PrintPageNumberFinish <= pTask2.PrintPageNumberFinish) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A task that is off the page is drawn to the top edge when its row is above the visible task
    ''' and to the bottom edge when it is below.
    ''' </summary>
    Private Function YlocForTaskOffPage(ByVal pOnPageTask As cTask, ByVal pOffPageTask As cTask, ByVal pMinY As Int32, ByVal pMaxY As Int32) As Int32
        'when the pred and succ are both off page.  for now 2 go left and one left one right
        Dim vOffPage As Int32
        If pOnPageTask.ChartRow.ID = pOffPageTask.ChartRow.ID Then
            vOffPage = CInt(pOnPageTask.TaskLineYLoc + pOnPageTask.PageOffset) 'essentially should not happen 
        ElseIf pOnPageTask.ChartRow.ID > pOffPageTask.ChartRow.ID Then
            vOffPage = pMinY
        Else
            vOffPage = pMaxY
        End If
        Return vOffPage
    End Function
    ''' <summary>
    ''' True only when highlighting of selected tasks' links is on and either end task is selected.
    ''' </summary>
    Private Function HighlightSelectedTaskLinks() As Boolean
        If sHighlightSelectedTaskLinks Then
            If mPredecessor.Selected Or mSuccessor.Selected Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Mirror of PredHiddenYLocRelativeToVisibleSuccYLoc, for a successor that cannot be seen and a
    ''' visible predecessor.
    ''' </summary>
    Public Function SuccHiddenYLocRelativeToVisiblePredYLoc(ByVal pPredecessor As cTask, ByVal pSuccessor As cTask, ByVal pYoffset As Int32, ByVal pMaxY As Int32, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Int32

        'CASO: pred band over succ band and the pred task is on page but off row and succ task is visible but off page.  Implies at least three bands up
        'Pred Row is over the succ row; Succ Row lower than pred row by some amount
        'call stack has original predecessor as pPredecessor
        Dim vTmpSuccJLoc As Int32
        Dim vFound As Boolean = False
        Dim vRowHeightP As Single = mProject.mRowHeightPixels
        Dim vSucc As cTask = pSuccessor

        If sPrinting Then
            vFound = TaskOnPage(pSuccessor, pChartStartDay, pChartEndDay)
            If vFound Then
                If vSucc.ChartRow.ID < pPredecessor.ChartRow.ID Then 'PRED IS BELOW SUCC.  LINE COMES FROM top of pred
                    vTmpSuccJLoc = CInt(pPredecessor.ChartRow.DisplayRowCenter - ((pPredecessor.ChartRow.ID - vSucc.ChartRow.ID) * vRowHeightP) + pPredecessor.PageOffset)
                Else
                    'PRED IS ABOVE SUCC.  LINE COMES FROM BOTTOM OF pred
                    vTmpSuccJLoc = CInt(pPredecessor.ChartRow.DisplayRowCenter + ((vSucc.ChartRow.ID - pPredecessor.ChartRow.ID) * vRowHeightP) + pPredecessor.PageOffset)
                End If
                Return vTmpSuccJLoc
            Else
                If vSucc.Band.Equals(mPredecessor.Band) Then
                    If vSucc.ChartRow.ID > pPredecessor.ChartRow.ID Then
                        'PRED IS ABOVE SUCC IN THE SAME BAND.  LINE COMES FROM BOTTOM OF SUCC 
                        vTmpSuccJLoc = CInt(pPredecessor.ChartRow.DisplayRowCenter + ((vSucc.ChartRow.ID - pPredecessor.ChartRow.ID) * vRowHeightP) + pPredecessor.PageOffset)
                    ElseIf vSucc.ChartRow.ID < pPredecessor.ChartRow.ID Then
                        'succ is below pred by well below. Pred off page above. Succ hidden.
                        vTmpSuccJLoc = CInt(pPredecessor.ChartRow.DisplayRowTop - ((pPredecessor.ChartRow.ID - vSucc.ChartRow.ID) * vRowHeightP) + pPredecessor.PageOffset)
                    Else
                        vTmpSuccJLoc = pPredecessor.ChartRow.DisplayRowTop + pPredecessor.PageOffset
                    End If
                Else
                    If TaskIsOnPageWithBand(pPredecessor, vSucc.Band) Then
                        If vSucc.ChartRow.DisplayRowTop > pPredecessor.ChartRow.DisplayRowTop Then
                            vTmpSuccJLoc = vSucc.ChartRow.DisplayRowBottom + pPredecessor.PageOffset
                        ElseIf vSucc.ChartRow.DisplayRowTop = pPredecessor.ChartRow.DisplayRowTop Then
                            vTmpSuccJLoc = vSucc.ChartRow.DisplayRowCenter + pPredecessor.PageOffset
                        Else
                            vTmpSuccJLoc = vSucc.ChartRow.DisplayRowTop + pPredecessor.PageOffset
                        End If
                    Else
                        vTmpSuccJLoc = YlocForTaskOffPage(pPredecessor, pSuccessor, pYoffset, pMaxY)
                    End If
                End If
                If vTmpSuccJLoc < pYoffset Then
                    vTmpSuccJLoc = pYoffset
                ElseIf vTmpSuccJLoc > pMaxY Then
                    vTmpSuccJLoc = pMaxY
                End If
                Return vTmpSuccJLoc
            End If
        Else
            If vSucc.Band.Equals(mPredecessor.Band) Then
                If vSucc.ChartRow.IsVisible Then
                    vTmpSuccJLoc = CInt(vSucc.TaskLineYLoc + pPredecessor.PageOffset)
                ElseIf vSucc.ChartRow.ID > pPredecessor.ChartRow.ID Then
                    vTmpSuccJLoc = pMaxY
                ElseIf vSucc.ChartRow.Equals(pPredecessor.ChartRow) Then 'this is diferent than the IsVisible test.  it test for two rows in the same band having the same chartrow, test below tests for two band rows sharing chartrow 
                    vTmpSuccJLoc = CInt(vSucc.TaskLineYLoc + pPredecessor.PageOffset) 'essentially should not happen BUT does when chartrows have rowsdeep of > 1 and 2 or more rows of the chart share the same row
                Else
                    vTmpSuccJLoc = vSucc.BandYLoc + pYoffset + pPredecessor.PageOffset
                End If
            Else
                If Not vSucc.Band.IsVisible Then
                    If Not vSucc.Band.IsExpanded Then
                        If vSucc.Band.ID < mPredecessor.Band.ID Then
                            vTmpSuccJLoc = 0 + pYoffset
                        ElseIf vSucc.Band.ID = mPredecessor.Band.ID Then
                            vTmpSuccJLoc = CInt(vSucc.TaskLineYLoc + pPredecessor.PageOffset)
                        Else
                            vTmpSuccJLoc = pMaxY
                        End If
                    Else
                        vTmpSuccJLoc = vSucc.BandYLoc + pYoffset + pPredecessor.PageOffset
                    End If
                Else
                    If vSucc.ChartRow.IsVisible Then
                        vTmpSuccJLoc = CInt(vSucc.TaskLineYLoc + pPredecessor.PageOffset)
                    Else
                        If vSucc.Band.IsExpanded Then
                            If vSucc.ChartRow.DisplayRowTop > pPredecessor.ChartRow.DisplayRowTop Then
                                vTmpSuccJLoc = vSucc.ChartRow.DisplayRowBottom + pPredecessor.PageOffset
                            ElseIf vSucc.ChartRow.DisplayRowTop = pPredecessor.ChartRow.DisplayRowTop Then
                                vTmpSuccJLoc = vSucc.ChartRow.DisplayRowCenter + pPredecessor.PageOffset
                            Else
                                vTmpSuccJLoc = vSucc.ChartRow.DisplayRowTop + pPredecessor.PageOffset
                            End If
                        Else
                            vTmpSuccJLoc = vSucc.BandYLoc + pYoffset + pPredecessor.PageOffset
                        End If
                    End If
                End If
            End If
            vSucc = Nothing
            If vTmpSuccJLoc < pYoffset Then
                vTmpSuccJLoc = pYoffset
            ElseIf vTmpSuccJLoc > pMaxY Then
                vTmpSuccJLoc = pMaxY
            End If
            Return vTmpSuccJLoc
        End If
    End Function

    Private Function TasksOnSamePage(ByVal pSuccessor As cTask, ByVal pPredecessor As cTask, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Boolean
        'dependencies: Pred and Succ tasks always in bounds
        'A band row is on page.  One or both tasks is not drawn and might not assigned to a row (pred or succ in a collapsed band)
        Dim vDrawn As Boolean = False
        Dim vPred As cTask

        vPred = pPredecessor
        If pSuccessor.ChartRow.ID >= sPrintPageFirstRow Or pSuccessor.ChartRow.ID <= sPrintPageLastRow Then 'pred or succ always draws part of a page
            vDrawn = True
            If vPred.Start >= pChartStartDay.DayDate And vPred.Finish <= pChartEndDay.DayDate Then
                vDrawn = True
            Else
                vDrawn = False
            End If
        End If
        vPred = Nothing
        Return vDrawn
    End Function
    ''' <summary>
    ''' A task counts as on the page when it starts inside the chart's days, spans across them, or
    ''' finishes inside them. And binds tighter than Or, so these are three separate cases. Its row
    ''' must also be within the print rows, or visible on screen.
    ''' </summary>
    Private Function TaskOnPage(ByVal pTask As cTask, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Boolean
        Dim vDrawn As Boolean = False
        Dim vTask As cTask
        vTask = pTask
        If vTask.Start >= pChartStartDay.DayDate And vTask.Start < pChartEndDay.DayDate Or vTask.Start < pChartStartDay.DayDate And vTask.Finish > pChartEndDay.DayDate Or vTask.Finish > pChartStartDay.DayDate And vTask.Finish <= pChartEndDay.DayDate Then
            If sPrinting Then
                If pTask.ChartRow.ID >= sPrintPageFirstRow And pTask.ChartRow.ID <= sPrintPageLastRow Then
                    vDrawn = True
                End If
            Else
                If vTask.ChartRow.IsVisible Then
                    vDrawn = True
                End If
            End If
        End If
        vTask = Nothing
        Return vDrawn
    End Function

    ''' <summary>
    ''' Uses the same three-case date overlap as TaskOnPage, applied to the band span and its print
    ''' row.
    ''' </summary>
    Private Function BandOnPage(ByVal pBand As cBand, ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay) As Boolean
        Dim vDrawn As Boolean = False
        Dim vBand As cBand
        vBand = pBand
        If vBand.SpanStart >= pChartStartDay.DayDate And vBand.SpanStart < pChartEndDay.DayDate Or vBand.SpanStart < pChartStartDay.DayDate And vBand.SpanEnd > pChartEndDay.DayDate Or vBand.SpanEnd > pChartStartDay.DayDate And vBand.SpanEnd <= pChartEndDay.DayDate Then
            If sPrinting Then
                If vBand.PrintBandRowNumber >= sPrintPageFirstRow And vBand.PrintBandRowNumber <= sPrintPageLastRow Then
                    vDrawn = True
                End If
            Else
                If vBand.IsVisible Then
                    vDrawn = True
                End If
            End If
        Else
            vDrawn = False
        End If
        vBand = Nothing
        Return vDrawn
    End Function

    ''' <summary>
    ''' Hit test against the geometry from the last draw. All handle flags are cleared first, so a
    ''' miss deselects every handle but leaves mSelected unchanged. Handles are checked before the
    ''' line zones, so a click on a handle picks that handle.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As Boolean
        'must check all link child objects (zones, links (4), etc)
        Dim vRec As Rectangle
        mLinkPredecessorHandleSelected = False
        mLinkSuccessorHandleSelected = False
        mUserMidPtYHandleSelected = False
        mUserEndXHandleSelected = False
        mUserStartXHandleSelected = False
        mUserXHandleSelected = False
        If Not mDrawn Then
            Return False
        Else
            If mLinkPredecessorHandle.Contains(pPt) Then
                mLinkPredecessorHandleSelected = True
                mSelected = True
                Return True
            ElseIf mLinkSuccessorHandle.Contains(pPt) Then
                mLinkSuccessorHandleSelected = True
                mSelected = True
                Return True
            ElseIf mUserMidPtYHandle.Contains(pPt) Then
                mUserMidPtYHandleSelected = True
                mSelected = True
                Return True
            ElseIf mUserXHandle.Contains(pPt) Then
                mUserXHandleSelected = True
                mSelected = True
                Return True
            ElseIf mUserStartXHandle.Contains(pPt) Then
                mUserStartXHandleSelected = True
                mSelected = True
                Return True
            ElseIf mUserEndXHandle.Contains(pPt) Then
                mUserEndXHandleSelected = True
                mSelected = True
                Return True
            Else
                For Each vRec In mSelectionZones
                    If vRec.Contains(pPt) Then
                        mSelected = True
                        Return True
                    End If
                Next
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Computed from the difference, so the two values are never added together. Example: 10 and 3
    ''' give 3 + 3 = 6, rounding toward the lower value.
    ''' </summary>
    Private Function MidPoint(ByVal pPoint1 As Int32, ByVal pPoint2 As Int32) As Int32
        If pPoint1 > pPoint2 Then
            Return ((pPoint1 - pPoint2) \ 2) + pPoint2
        Else
            Return ((pPoint2 - pPoint1) \ 2) + pPoint1
        End If
    End Function

    ''' <summary>
    ''' Same midline rule as SetYMidPoints, with a threshold of 1.5 rows. An even row gap subtracts
    ''' pCenterOffset and an odd gap subtracts 0.06 inch. Tasks without chart rows return 0.
    ''' </summary>
    Public Function MidPtOffset(ByVal pMidPt As Long, ByVal pPred As cTask, ByVal pSucc As cTask, ByVal pRowHeight As Int32, ByVal pCenterOffset As Int64) As Int64
        Dim vRows As Int32
        Dim vDy As Int32
        Dim vPredY As cChartRow = pPred.ChartRow
        Dim vPredRowNo As Int32
        Dim vSuccY As cChartRow = pSucc.ChartRow
        Dim vSuccRowNo As Int32
        If vPredY Is Nothing Then
            Debug.Print("Error: Pred-{0} ChartRow is Nothing", pPred.ID)
            Return 0
        End If
        If vSuccY Is Nothing Then
            Debug.Print("Error: Succ-{0} ChartRow is Nothing", pSucc.ID)
            Return 0
        End If

        vPredRowNo = vPredY.ChartRowNumber
        vSuccRowNo = vSuccY.ChartRowNumber
        If pRowHeight = 0 Then pRowHeight = 10
        If vPredRowNo = vSuccRowNo Then
            Return CLng((vPredY.RowCenter - pPred.Properties.TaskLineEndRadiusPixels) - sLinkOffsetFromTaskTopPixels - sLinkLineUpOverOffsetPixels)
        ElseIf vPredRowNo > vSuccRowNo Then
            vDy = vPredY.RowCenter - vSuccY.RowCenter
        ElseIf vPredRowNo < vSuccRowNo Then
            vDy = vSuccY.RowCenter - vPredY.RowCenter
        End If

        If vDy > mProject.mRowHeightPixels + mProject.mRowHeightPixelsHalf Then
            vRows = CInt(Math.Abs(vSuccY.ID - vPredY.ID))
            If vRows Mod 2 = 0 Then
                Return pMidPt - pCenterOffset
            Else
                Return CLng(pMidPt - (0.06 * sPixelsYPerInch))
            End If
        Else
            Return pMidPt
        End If
    End Function

#Region "Link Line Startup Location"

    Public Property LinkLineDisplayed() As Boolean
        Get
            Return mLinkLineDisplayed
        End Get
        Set(ByVal pValue As Boolean)
            mLinkLineDisplayed = pValue
        End Set
    End Property

    Private Function LinkDirectionName(ByVal pXStart As Int32, ByVal pYStart As Int32, ByVal pXEnd As Int32, ByVal pYEnd As Int32) As String
        Return VerticalDirectionName(pYStart, pYEnd) & HorizontalDirectionName(pXStart, pXEnd)
    End Function

    ''' <summary>
    ''' Screen Y grows downward, so a start below the end is reported as "Up". The combined name
    ''' reads like "UpRight".
    ''' </summary>
    Private Function VerticalDirectionName(ByVal pYStart As Int32, ByVal pYEnd As Int32) As String
        If pYStart > pYEnd Then
            Return "Up"
        ElseIf pYStart < pYEnd Then
            Return "Down"
        Else
            Return "Level"
        End If
    End Function

    Private Function HorizontalDirectionName(ByVal pXStart As Int32, ByVal pXEnd As Int32) As String
        Dim vTmp As Int32 = pXEnd - pXStart
        If vTmp > 0 Then
            Return "Right"
        ElseIf vTmp < 0 Then
            Return "Left"
        Else
            Return "Straight"
        End If
    End Function
#End Region

#Region "Smart Link Creation"


    ''' <summary>
    ''' Returns Date.MinValue when a task is missing or the type is unknown. An FS link with zero
    ''' lag starts the successor from the day after the lag date. Any other lag uses the lag date
    ''' directly.
    ''' </summary>
    Public Function SuccessorEarlyStart() As Date
        Dim vSuccWorkStart As Date
        Dim vSuccLagDate As Date
        If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Exit Function
        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                vSuccLagDate = mSuccessor.LagDate(mPredecessor.EarlyFinish, mRelationshipLag)
                vSuccWorkStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccLagDate, mSuccessor.DurationMinutes)
            Case DalreliaGeneral.eRelationType.FinishToStart
                vSuccLagDate = mSuccessor.LagDate(mPredecessor.EarlyFinish, mRelationshipLag)
                If mRelationshipLag = 0 Then
                    vSuccWorkStart = mSuccessor.DurationEndDate(vSuccLagDate.AddDays(1), 480)
                Else
                    vSuccWorkStart = vSuccLagDate
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                vSuccLagDate = mSuccessor.LagDate(mPredecessor.EarlyStart.AddDays(-1), mRelationshipLag)
                vSuccWorkStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccLagDate, mSuccessor.DurationMinutes)
            Case DalreliaGeneral.eRelationType.StartToStart
                vSuccLagDate = mSuccessor.LagDate(mPredecessor.EarlyStart, mRelationshipLag)
                vSuccWorkStart = vSuccLagDate
        End Select
        Return vSuccWorkStart
    End Function
    ''' <summary>
    ''' Works backward from the successor's late dates. FS uses the day before the successor's late
    ''' start, and SF uses the day after its late finish.
    ''' </summary>
    Public Function PredecessorLateStart() As Date
        Dim vPredLateStartDate As Date
        Dim vPredLagDate As Date
        If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Exit Function
        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                vPredLagDate = mPredecessor.LagDate(mSuccessor.LateFinish, mRelationshipLag)
                vPredLateStartDate = mPredecessor.WorkStartDateFromEndDateAndDuration(vPredLagDate, mPredecessor.DurationMinutes)
            Case DalreliaGeneral.eRelationType.FinishToStart
                vPredLagDate = mPredecessor.LagDate(mSuccessor.LateStart.AddDays(-1), mRelationshipLag)
                vPredLateStartDate = mPredecessor.WorkStartDateFromEndDateAndDuration(vPredLagDate, mPredecessor.DurationMinutes)
            Case DalreliaGeneral.eRelationType.StartToFinish
                vPredLagDate = mPredecessor.LagDate(mSuccessor.LateFinish.AddDays(1), mRelationshipLag)
                vPredLateStartDate = vPredLagDate
            Case DalreliaGeneral.eRelationType.StartToStart
                vPredLagDate = mPredecessor.LagDate(mSuccessor.LateStart, mRelationshipLag)
                vPredLateStartDate = vPredLagDate
        End Select
        Return vPredLateStartDate
    End Function

#End Region

#Region "User Defined Relationship Properties"

    Public Property RelationshipKey() As String
        Get
            Return mRelationshipKey
        End Get
        Set(ByVal pValue As String)
            mRelationshipKey = pValue
        End Set
    End Property
    Public Property LinkStartOk() As Boolean
        Get
            Return mLinkStartOk
        End Get
        Set(ByVal pValue As Boolean)
            mLinkStartOk = pValue
        End Set
    End Property
    ''' <summary>
    ''' Setting a task also refreshes the cached band, band number and ID, so the task must have a
    ''' band. Clearing the task keeps the old ID and band number.
    ''' </summary>
    Public Property Successor() As cTask
        Get
            Return mSuccessor
        End Get
        Set(ByVal pValue As cTask)
            mSuccessor = pValue
            If pValue IsNot Nothing Then
                mSuccBand = pValue.Band
                mSuccBandNo = mSuccBand.ID
                mSuccessorID = pValue.ID
            Else
                mSuccBand = Nothing
            End If
        End Set
    End Property
    Public Property Predecessor() As cTask
        Get
            Return mPredecessor
        End Get
        Set(ByVal pValue As cTask)
            mPredecessor = pValue
            If pValue IsNot Nothing Then
                mPredBand = pValue.Band
                mPredBandNo = mPredBand.ID
                mPredecessorID = pValue.ID
            Else
                mPredBand = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' FreeSlackDays already subtracts the lag, and it is subtracted again here: a free slack of 5
    ''' with a 2-day lag gives 3.
    ''' </summary>
    Public Function ExcessSlackDays() As Long
        Return FreeSlackDays - LagDays
    End Function

    ''' <summary>
    ''' Moves the predecessor earlier when its link has negative free slack. The choice of routine
    ''' follows the predecessor's duration type. Returns False when a task is missing or nothing
    ''' moved.
    ''' </summary>
    Public Function MaintainPredecessorIntegrity() As Boolean
        'pred or succ = nothing handled in called routine
        If mSuccessor Is Nothing Or mPredecessor Is Nothing Then Exit Function
        If mPredecessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
            Return MaintainWorkPredecessorIntegrity()
        Else
            Return MaintainSpanPredecessorIntegrity()
        End If
    End Function
    ''' <summary>
    ''' Work-time version: the predecessor finish moves back by the shortfall in work days on its
    ''' own calendar. The start is then rebuilt from the work duration. vWorkDurationDays holds the
    ''' value of WorkDurationMinutes.
    ''' </summary>
    Private Function MaintainWorkPredecessorIntegrity() As Boolean
        'called during drag and drop, shift drag and drop and successor lag dialog box change
        'dependencies: pSuccessorEF or ES, adjusted vLagDays
        'Moves predecessor ES and EF back to accomodate lag days
        'Pred or succ not nothing.  Handled in called routine
        Dim vMaintainIntegrity As Boolean
        Dim vWorkDurationDays As Double
        Dim vSuccFromPredDay As cCalendarDay
        Dim vPredNewFinishDay As cCalendarDay
        Dim vFreeSlackDaysOrg As Long
        Dim vFreeSlackDaysNew As Long
        Dim vPredFinishChg As TimeSpan
        Dim vPredFinishChgDaysP As Int32
        Dim vPredStart As Date
        Dim vProjDayNo As Integer = mPredecessor.TaskCalendarZid
        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredEF - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = CLng(-1 * (mProjSpan.WorkDaysBetweenDates(vProjDayNo, mSuccessor.Finish, mPredecessor.Finish, 0) - 1))
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mPredecessor.WorkDurationMinutes
                    vSuccFromPredDay = mProjSpan.Day(mPredecessor.Finish)
                    vPredNewFinishDay = mProjSpan.WorkDaysFromWorkDay(vProjDayNo, vSuccFromPredDay, CInt(vFreeSlackDaysNew))
                    If vPredNewFinishDay IsNot Nothing Then
                        ' A predecessor with no work duration keeps its calendar-day gap between
                        ' start and finish, shifted to the new finish. A start before the project
                        ' span becomes Date.MinValue, and the dates are then left unchanged.
                        If vWorkDurationDays <= 0 Then
                            'pred is a milestone 
                            vPredFinishChg = mPredecessor.Finish.Subtract(mPredecessor.Start)
                            vPredFinishChgDaysP = vPredFinishChg.Days
                            'Pred Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                            'Only days change.  SoD can't change
                            vPredStart = vPredNewFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                            If vPredStart < mProject.ProjSpan.SpanStart Then
                                vPredStart = Nothing
                            End If
                        Else
                            Dim vTmpWorkDurationMin As Long = CLng(vWorkDurationDays)
                            vPredStart = mPredecessor.WorkStartDateFromEndDateAndDuration(vPredNewFinishDay.DayDate, vTmpWorkDurationMin)
                        End If
                        ' Date.MinValue means no usable start was found, so neither date is
                        ' written.
                        If vPredStart = Date.MinValue Then
                            'pred is new task, first iteration, no changes but has been added to the critical list and  tested for critical path membership.
                        Else
                            mPredecessor.Finish = vPredNewFinishDay.DayDate
                            mPredecessor.Start = vPredStart
                            vMaintainIntegrity = True
                        End If
                        If mPredecessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkPredecessorIntegrity - Predecessor StartDay is nothing")
                    End If
                End If
            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredEF - 1 - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = CLng(-1 * mProjSpan.WorkDaysBetweenDates(vProjDayNo, mSuccessor.Start, mPredecessor.Finish, 0))
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mPredecessor.WorkDurationMinutes
                    vSuccFromPredDay = mProjSpan.Day(mPredecessor.Finish)
                    'MUST    OFFSET BY LAG.  WHEN LAG IS NEGATIVE, VFREEESLACKNEWLAGMINUS IS MORE NEGATIVE
                    vPredNewFinishDay = mProjSpan.WorkDaysFromWorkDay(vProjDayNo, vSuccFromPredDay, CInt(vFreeSlackDaysNew))
                    If vPredNewFinishDay IsNot Nothing Then
                        If vWorkDurationDays <= 0 Then
                            'pred is a milestone 
                            vPredFinishChg = mPredecessor.Finish.Subtract(mPredecessor.Start)
                            vPredFinishChgDaysP = vPredFinishChg.Days
                            'Pred Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                            'Only days change.  SoD can't change
                            vPredStart = vPredNewFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                            If vPredStart < mProject.ProjSpan.SpanStart Then
                                vPredStart = Nothing
                            End If
                        Else
                            Dim vTmpWorkDurationMin As Long = CLng(vWorkDurationDays)
                            vPredStart = mPredecessor.WorkStartDateFromEndDateAndDuration(vPredNewFinishDay.DayDate, vTmpWorkDurationMin)
                        End If
                        If vPredStart = Date.MinValue Then
                            'pred is new task, first iteration, no changes but has been added to the critical list and  tested for critical path membership.
                        Else
                            mPredecessor.Finish = vPredNewFinishDay.DayDate
                            mPredecessor.Start = vPredStart
                            vMaintainIntegrity = True
                        End If
                        If mPredecessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkPredecessorIntegrity - Predecessor StartDay is nothing")
                    End If
                End If

            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = CLng((mProjSpan.WorkDaysBetweenDates(vProjDayNo, mSuccessor.Finish, mPredecessor.Start, 0) - 1) * -1)
                vSuccFromPredDay = mProjSpan.Day(mSuccessor.Finish)
                ' This replaces the value computed on the line above with the difference in the
                ' two days' work-day numbers.
                vFreeSlackDaysOrg = (mPredecessor.StartDay.WorkDays(vProjDayNo) - vSuccFromPredDay.WorkDays(vProjDayNo) - 1) * -1
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mPredecessor.WorkDurationMinutes
                    vSuccFromPredDay = mProjSpan.Day(mPredecessor.Start)
                    vSuccFromPredDay = mProjSpan.WorkDaysFromWorkDay(vProjDayNo, vSuccFromPredDay, CInt(vFreeSlackDaysNew))
                    mPredecessor.Start = vSuccFromPredDay.DayDate
                    mPredecessor.Finish = mPredecessor.EndDateFromStartAndDuration(mPredecessor.Start, CLng(vWorkDurationDays))
                    vMaintainIntegrity = True
                End If
            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = CLng(-1 * (mProjSpan.WorkDaysBetweenDates(vProjDayNo, mSuccessor.Start, mPredecessor.Start, 0) - 1))
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mPredecessor.WorkDurationMinutes
                    vSuccFromPredDay = mProjSpan.Day(mPredecessor.Start)
                    vSuccFromPredDay = mProjSpan.WorkDaysFromWorkDay(vProjDayNo, vSuccFromPredDay, CInt(vFreeSlackDaysNew))
                    mPredecessor.Start = vSuccFromPredDay.DayDate
                    mPredecessor.Finish = mPredecessor.EndDateFromStartAndDuration(mPredecessor.Start, CLng(vWorkDurationDays))
                    vMaintainIntegrity = True
                End If
        End Select
        vSuccFromPredDay = Nothing
        Return vMaintainIntegrity
    End Function
    ''' <summary>
    ''' Span version: both predecessor dates move back by the same number of calendar days, so its
    ''' span is kept. Nothing moves unless both target days exist in the project span. FS example:
    ''' predecessor finish day 10, successor start day 11 and a 2-day lag give 0 - 2 = -2, so the
    ''' predecessor moves back 2 days.
    ''' </summary>
    Private Function MaintainSpanPredecessorIntegrity() As Boolean
        'pred or succ = nothing handled in called routine
        'called during drag and drop, shift drag and drop and successor lag dialog box change
        'dependencies: pSuccessorEF or ES, adjusted vLagDays
        'Changing successor EF or ESuses this routine to adjust the pred also
        Dim vTmpPredFinishDay As cCalendarDay
        Dim vPredFinishDay As cCalendarDay
        Dim vPredStartDay As cCalendarDay
        Dim vFreeSlackDaysOrg As Long
        Dim vFreeSlackDaysNew As Long
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer
        If mPredecessor Is Nothing Or mSuccessor Is Nothing Then Exit Function
        vProjCalNo = mPredecessor.TaskCalendarZid
        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + Lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredEF - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = mSuccessor.Finish.Subtract(mPredecessor.Finish).Days
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vPredFinishDay = mProjSpan.Day(mPredecessor.Finish.AddDays(vFreeSlackDaysNew))
                    If vPredFinishDay IsNot Nothing Then
                        vPredStartDay = mProjSpan.Day(mPredecessor.Start.AddDays(vFreeSlackDaysNew))
                        If vPredStartDay IsNot Nothing Then
                            mPredecessor.Finish = vPredFinishDay.DayDate
                            mPredecessor.Start = vPredStartDay.DayDate
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredEF - 1 - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = CLng(mSuccessor.Start.Subtract(mPredecessor.Finish.Date).Days - 1)
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vPredStartDay = mProjSpan.Day(mPredecessor.Start.AddDays(vFreeSlackDaysNew))
                    If vPredStartDay IsNot Nothing Then
                        vPredFinishDay = mProjSpan.Day(mPredecessor.Finish.AddDays(vFreeSlackDaysNew))
                        If vPredFinishDay IsNot Nothing Then
                            mPredecessor.Finish = vPredFinishDay.DayDate
                            mPredecessor.Start = vPredStartDay.DayDate
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = mSuccessor.Finish.Date.Subtract(mPredecessor.Start).Days + 1
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vPredStartDay = mProjSpan.Day(mPredecessor.Start.AddDays(vFreeSlackDaysNew))
                    If vPredStartDay IsNot Nothing Then
                        vPredFinishDay = mProjSpan.Day(mPredecessor.Finish.AddDays(vFreeSlackDaysNew))
                        If vPredFinishDay IsNot Nothing Then
                            mPredecessor.Finish = vPredFinishDay.DayDate
                            mPredecessor.Start = vPredStartDay.DayDate
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vFreeSlackDaysOrg = mSuccessor.Start.Subtract(mPredecessor.Start).Days
                vFreeSlackDaysNew = vFreeSlackDaysOrg - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vPredStartDay = mProjSpan.Day(mPredecessor.Start.AddDays(vFreeSlackDaysNew))
                    If vPredStartDay IsNot Nothing Then
                        vPredFinishDay = mProjSpan.Day(mPredecessor.Finish.AddDays(vFreeSlackDaysNew))
                        If vPredFinishDay IsNot Nothing Then
                            mPredecessor.Finish = vPredFinishDay.DayDate
                            mPredecessor.Start = vPredStartDay.DayDate
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
        End Select
        vTmpPredFinishDay = Nothing
        Return vMaintainIntegrity
    End Function
    ''' <summary>
    ''' Pushes the successor later when its link has negative free slack. The choice of routine
    ''' follows the successor's duration type.
    ''' </summary>
    Public Function MaintainSuccessorIntegrity() As Boolean
        'called during drag and drop, shift drag and drop and successor lag dialog box change
        'dependencies: pSuccessorEF or ES, adjusted vLagDays
        'Changing successor EF or ES uses this routine to adjust the successor's ES
        'pred or succ not nothing.  Handled in called routine
        If mSuccessor Is Nothing Or mPredecessor Is Nothing Then Exit Function
        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
            Return MaintainWorkSuccessorIntegrity()
        Else
            Return MaintainSpanSuccessorIntegrity()
        End If
    End Function
    ''' <summary>
    ''' Span version: both successor dates move forward by the shortfall in calendar days, so its
    ''' span is kept. Nothing moves unless both target days exist in the project span.
    ''' </summary>
    Private Function MaintainSpanSuccessorIntegrity() As Boolean

        'pred or succ = nothing handled in called routine
        'This works for both positive and negative Lags
        Dim vTmpSuccFinishDay As cCalendarDay
        Dim vSuccFinishDay As cCalendarDay
        Dim vSuccStartDay As cCalendarDay
        Dim vNumberDaysEndings As Int64
        Dim vFreeSlackDaysNew As Int64
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredEF - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Finish.Subtract(mPredecessor.Finish.Date).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew < 0 Then
                    ' These relationships could require the moving of both finish and start days.  The code set FinishDay=FinishDay +
                    ' Difference and then calculates the ES=EF-Duration. So when we go to work on days, avoid work/nonworkday
                    ' differences in the handing

                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If

            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days  (Zero Free Slack)
                'Total Slack = SuccES - PredEF - 1 - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = CLng(mSuccessor.Start.Subtract(mPredecessor.Finish.Date).Days - 1)
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = CLng(mSuccessor.Finish.Date.Subtract(mPredecessor.Start).Days) + 1
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Start.Subtract(mPredecessor.Start).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew < 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
        End Select
        vTmpSuccFinishDay = Nothing
        Return vMaintainIntegrity
    End Function
    ''' <summary>
    ''' Work-time version. For FF and FS, the target day is worked out from the predecessor and lag
    ''' and applied only if it is later than the successor's current day. A non-work target rolls to
    ''' the next work day. For SF and SS, the successor's work-day number is raised by the negative
    ''' free slack.
    ''' </summary>
    Private Function MaintainWorkSuccessorIntegrity() As Boolean
        'pred or succ = nothing handled in called routine
        Dim vWorkDurationDays As Double
        Dim vTmpSuccFinishDay As cCalendarDay
        Dim vTmpSuccStartDay As cCalendarDay
        Dim vTmpSuccStart As Date
        Dim vSuccStartDay As cCalendarDay
        Dim vFreeSlackDaysNew As Int64
        Dim vLagAdjustment As Int32         'linklag -1    0   +1
        Dim vPredFinishChg As TimeSpan
        Dim vPredFinishChgDaysP As Int32
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        vMaintainIntegrity = False
        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + Lag Days(Zero Free Slack)
                If LagDays <> 0 Then
                    vTmpSuccFinishDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, CInt(LagDays))
                Else
                    vTmpSuccFinishDay = mProjSpan.Day(mPredecessor.Finish)
                End If
                If vTmpSuccFinishDay IsNot Nothing Then
                    If vTmpSuccFinishDay > mSuccessor.FinishDay Then
                        vMaintainIntegrity = True
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vTmpSuccFinishDay.Workday(vProjCalNo) = False Then
                                vTmpSuccFinishDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vTmpSuccFinishDay)
                                If vTmpSuccFinishDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewFinishDay is Nothing")
                                    vMaintainIntegrity = False
                                    Return vMaintainIntegrity
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            If vWorkDurationDays <= 0 Then
                                'Here the succ is a nonworkday or is a milestone 
                                vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                                vPredFinishChgDaysP = vPredFinishChg.Days
                                'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                                'Only days change.  SoD can't change
                                vTmpSuccStart = vTmpSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                                If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                    vTmpSuccStart = Nothing

                                End If
                            Else
                                vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vTmpSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                            End If
                            ' Comparing with Nothing compares with Date.MinValue, which marks a
                            ' start that could not be placed.
                            If vTmpSuccStart <> Nothing Then
                                mSuccessor.Finish = vTmpSuccFinishDay.DayDate
                                mSuccessor.Start = vTmpSuccStart
                                vMaintainIntegrity = True
                            End If
                            If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                        End If
                    End If
                End If


            Case DalreliaGeneral.eRelationType.FinishToStart
                'UTC does not calculate vFreeSlacNewkDays correctly if the lags are negative.  it does not limit FS by lag.  it treats it as a separate work day from what people expect, gets the total FS wrong and  gets End migration point wrong.  So,  upon FS change, if the lag is negative, move the start back by the negative lag
                If LagDays <> 0 Then
                    If LagDays > 0 Then
                        vLagAdjustment = CInt(LagDays + 1)
                    Else
                        vLagAdjustment = CInt(LagDays + 1)
                    End If
                    vTmpSuccStartDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, vLagAdjustment)
                Else
                    Dim vStartDate As Date = mProjSpan.NextWorkDateFromDate(vProjCalNo, mPredecessor.Finish) 'Allow for negative lag.  Start at pred finish or next workdate if pred finish is on a monwork date and the successor hs a positive lag.  Negatives can cause this slightly odd calc
                    vTmpSuccStartDay = mProjSpan.Day(vStartDate)
                End If
                If vTmpSuccStartDay IsNot Nothing Then
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                    If vTmpSuccStartDay > mSuccessor.StartDay Then
                        vMaintainIntegrity = True 'this is actually FreeSlack changed, always true.  If free slack still  < free slack must have been removed elsewhere when a lag was positive
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vTmpSuccStartDay.Workday(vProjCalNo) = False Then
                                vTmpSuccStartDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vTmpSuccStartDay)
                                If vTmpSuccStartDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewStartDay is Nothing")
                                    vMaintainIntegrity = False
                                    Return vMaintainIntegrity
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            mSuccessor.Start = vTmpSuccStartDay.DayDate
                            ' A milestone's finish day is set to its new start day instead of
                            ' adding a duration.
                            If mSuccessor.Milestone Then
                                mSuccessor.FinishDay = mSuccessor.StartDay
                            Else
                                mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                            End If
                        Else
                            Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - mSuccessor.DurationType = Cal Span")
                        End If
                    End If
                End If

            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + Lag Days (Zero Free Slack)

                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mSuccessor.FinishDay
                    vTmpSuccFinishDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    If vTmpSuccFinishDay IsNot Nothing Then
                        If vWorkDurationDays <= 0 Then
                            'Here the succ is a nonworkday or is a milestone 
                            vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                            vPredFinishChgDaysP = vPredFinishChg.Days
                            'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                            'Only days change.  SoD can't change
                            vTmpSuccStart = vTmpSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                            If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                vTmpSuccStart = Nothing

                            End If
                        Else
                            vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vTmpSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                        End If
                        If vTmpSuccStart <> Nothing Then
                            mSuccessor.Finish = vTmpSuccFinishDay.DayDate
                            mSuccessor.Start = vTmpSuccStart
                            vMaintainIntegrity = True
                        End If
                    End If
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                End If
            Case DalreliaGeneral.eRelationType.StartToStart
                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew < 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start)
                    vSuccStartDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    mSuccessor.Start = vSuccStartDay.DayDate
                    mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                    vMaintainIntegrity = True
                End If
        End Select
        vSuccStartDay = Nothing
        Return vMaintainIntegrity
    End Function


    'Any Free Slack removal routine that does not include lags
    'Any free slack removal routine called to match the predecessors free slack days which never include lags
    Public Function RemoveSuccessorFreeSlack() As Boolean

        'Can eliminate routine if Schedule UI line "ApplySucccessorRelationShipFreeSlackChangesMoveStartBackByLagOnly" is set True
        '0 based yloc.
        'Used only by Slide Back Align and Push Together
        If mSuccessor Is Nothing Or mPredecessor Is Nothing Then Exit Function
        ' Pulls the successor earlier to remove positive free slack, choosing the routine by the
        ' successor's duration type. Returns False when a task is missing or nothing moved.
        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
            Return RemoveWorkSuccessorFreeSlack()
        Else
            Return RemoveSpanSuccessorFreeSlack()
        End If

    End Function
    ''' <summary>
    ''' Span version: both successor dates move back by the excess calendar days, and only if both
    ''' target days exist in the project span.
    ''' </summary>
    Private Function RemoveSpanSuccessorFreeSlack() As Boolean
        'This works for both positive and negative Lags
        Dim vSuccFinishDay As cCalendarDay
        Dim vSuccStartDay As cCalendarDay
        Dim vNumberDaysEndings As Int64
        Dim vFreeSlackDaysNew As Int64
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredEF - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Finish.Date.Subtract(mPredecessor.Finish.Date).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew > 0 Then
                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredEF - 1 - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Start.Date.Subtract(mPredecessor.Finish.Date).Days - 1
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew > 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Finish.Date.Subtract(mPredecessor.Start.Date).Days + 1
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew > 0 Then
                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If

            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Start.Date.Subtract(mPredecessor.Start.Date).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew > 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If

        End Select

        Return vMaintainIntegrity
    End Function

    ''' <summary>
    ''' Work-time version of slack removal. FF and FS move the successor only when the target day is
    ''' earlier than its current day. SF and SS lower its work-day number by the positive free
    ''' slack.
    ''' </summary>
    Private Function RemoveWorkSuccessorFreeSlack() As Boolean
        'Can eliminate routine if Schedule UI line "ApplySucccessorRelationShipFreeSlackChangesMoveStartBackByLagOnly" is set True
        '0 based yloc.
        'Used only by Slide Back Align and Push Together
        Dim vWorkDurationDays As Double
        Dim vSuccFinishDay As cCalendarDay
        Dim vTmpSuccStart As Date
        Dim vSuccStartDay As cCalendarDay
        Dim vTmpSuccStartDay As cCalendarDay
        Dim vFreeSlackDaysNew As Int64
        Dim vLagAdjustment As Int32
        Dim vPredFinishChg As TimeSpan
        Dim vPredFinishChgDaysP As Int32
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        vMaintainIntegrity = False

        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + Lag Days (Zero Free Slack)
                'the approach of calculaing the free slack and end date adjustment gives odd results in certain cases
                If LagDays <> 0 Then
                    vSuccFinishDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, CInt(LagDays))
                Else
                    vSuccFinishDay = mProjSpan.Day(mPredecessor.Finish)
                End If
                If vSuccFinishDay IsNot Nothing Then
                    If vSuccFinishDay < mSuccessor.FinishDay Then
                        vMaintainIntegrity = True
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vSuccFinishDay.Workday(vProjCalNo) = False Then
                                vSuccFinishDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vSuccFinishDay)
                                If vSuccFinishDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewFinishDay is Nothing")
                                    Return False
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            If vWorkDurationDays <= 0 Then
                                'Here the succ is a nonworkday or is a milestone 
                                vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                                vPredFinishChgDaysP = vPredFinishChg.Days
                                'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                                'Only days change.  SoD can't change
                                vTmpSuccStart = vSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                                If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                    vTmpSuccStart = Nothing

                                End If
                            Else
                                vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                            End If
                            If vTmpSuccStart <> Nothing Then
                                mSuccessor.Finish = vSuccFinishDay.DayDate
                                mSuccessor.Start = vTmpSuccStart
                                vMaintainIntegrity = True
                            End If
                            If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                        End If

                    End If
                End If

            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days  (Zero Free Slack)
                'the approach of calculaing the free slack and end date adjustment gives odd results in certain cases
                If LagDays <> 0 Then
                    If LagDays > 0 Then
                        vLagAdjustment = CInt(LagDays - 1)
                    Else
                        vLagAdjustment = CInt(LagDays + 1)
                    End If
                    vTmpSuccStartDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, vLagAdjustment)
                Else
                    Dim vStartDate As Date = mProjSpan.NextWorkDateFromDate(vProjCalNo, mPredecessor.Finish) 'Allow for negative lag.  Start at pred finish or next workdate if pred finsh is on a monwork date and the successor hs a positive lag.  Negatives can cause this slightly odd calc
                    vTmpSuccStartDay = mProjSpan.Day(vStartDate)

                End If

                If vTmpSuccStartDay IsNot Nothing Then
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                    If vTmpSuccStartDay < mSuccessor.StartDay Then
                        vMaintainIntegrity = True 'this is actually FreeSlack changed, always true.  If free slack still  < free slack must have been removed elsewhere when a lag was positive
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vTmpSuccStartDay.Workday(vProjCalNo) = False Then
                                vTmpSuccStartDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vTmpSuccStartDay)
                                If vTmpSuccStartDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewStartDay is Nothing")
                                    Return False
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            mSuccessor.Start = vTmpSuccStartDay.DayDate
                            If mSuccessor.Milestone Then
                                mSuccessor.FinishDay = mSuccessor.StartDay
                            Else
                                mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                            End If
                        Else
                            Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - mSuccessor.DurationType = Cal Span")
                        End If

                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + Lag Days (Zero Free Slack)

                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew > 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mSuccessor.FinishDay
                    vSuccFinishDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    If vSuccFinishDay IsNot Nothing Then
                        If vWorkDurationDays <= 0 Then
                            'Here the succ is a nonworkday or is a milestone 
                            vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                            vPredFinishChgDaysP = vPredFinishChg.Days
                            'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                            'Only days change.  SoD can't change
                            vTmpSuccStart = vSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                            If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                vTmpSuccStart = Nothing

                            End If
                        Else
                            vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                        End If
                        If vTmpSuccStart <> Nothing Then
                            mSuccessor.Finish = vSuccFinishDay.DayDate
                            mSuccessor.Start = vTmpSuccStart
                            vMaintainIntegrity = True
                        End If
                    End If
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                End If

            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew > 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start)
                    vSuccStartDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    mSuccessor.Start = vSuccStartDay.DayDate
                    mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                    vMaintainIntegrity = True
                End If
        End Select
        vSuccStartDay = Nothing
        Return vMaintainIntegrity
    End Function


    ''' <summary>
    ''' Moves the successor so that free slack becomes exactly zero, in either direction, choosing
    ''' the routine by the successor's duration type.
    ''' </summary>
    Public Function EnforceSuccessorIntegrityZeroFreeSlack() As Boolean
        'Can eliminate routine if Schedule UI line "ApplySucccessorRelationShipFreeSlackChangesMoveStartBackByLagOnly" is set True
        'Ugly in that it is not called by framework when relationship change dialog box is called
        'CAS version uses FreeSlack properties to give the integrity shift value 
        'Accepts and changes single lag properties
        'All changes are for total lag changes (CIS/UTC) - not single lag by relationship type.  Could be changed
        '0 based yloc.
        'Used only by Slide Back Align and Push Together
        If mSuccessor Is Nothing Or mPredecessor Is Nothing Then Exit Function
        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
            Return EnforceWorkSuccessorIntegrityZeroFreeSlack()
        Else
            Return EnforceSpanSuccessorIntegrityZeroFreeSlack()
        End If

    End Function
    ''' <summary>
    ''' Span version: any nonzero free slack shifts both successor dates by that many calendar days,
    ''' if both target days exist in the project span.
    ''' </summary>
    Private Function EnforceSpanSuccessorIntegrityZeroFreeSlack() As Boolean
        'This works for both positive and negative Lags
        Dim vSuccFinishDay As cCalendarDay
        Dim vSuccStartDay As cCalendarDay
        Dim vNumberDaysEndings As Int64
        Dim vFreeSlackDaysNew As Int64
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredEF - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Finish.Date.Subtract(mPredecessor.Finish.Date).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew <> 0 Then
                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredEF - 1 - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Start.Date.Subtract(mPredecessor.Finish.Date).Days - 1
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew <> 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + lag Days (Zero Free Slack)
                'Total Slack = SuccEF - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Finish.Date.Subtract(mPredecessor.Start.Date).Days + 1
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew <> 0 Then
                    vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccFinishDay IsNot Nothing Then
                        vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccStartDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If

            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                'Total Slack = SuccES - PredES - Lag Days
                'Therefore we need to adjust the dates so that it occurs when this equation holds
                vNumberDaysEndings = mSuccessor.Start.Date.Subtract(mPredecessor.Start.Date).Days
                vFreeSlackDaysNew = vNumberDaysEndings - LagDays
                If vFreeSlackDaysNew <> 0 Then
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start.AddDays(0 - vFreeSlackDaysNew))
                    If vSuccStartDay IsNot Nothing Then
                        vSuccFinishDay = mProjSpan.Day(mSuccessor.Finish.AddDays(0 - vFreeSlackDaysNew))
                        If vSuccFinishDay IsNot Nothing Then
                            mSuccessor.FinishDay = vSuccFinishDay
                            mSuccessor.StartDay = vSuccStartDay
                            vMaintainIntegrity = True
                        End If
                    End If
                End If
        End Select

        Return vMaintainIntegrity
    End Function

    ''' <summary>
    ''' Work-time version: FF and FS move the successor whenever the target day differs from its
    ''' current day, and SF and SS shift its work-day number by any nonzero free slack.
    ''' </summary>
    Private Function EnforceWorkSuccessorIntegrityZeroFreeSlack() As Boolean
        'Can eliminate routine if Schedule UI line "ApplySucccessorRelationShipFreeSlackChangesMoveStartBackByLagOnly" is set True
        '0 based yloc.
        'Used only by Slide Back Align and Push Together
        Dim vWorkDurationDays As Double
        Dim vSuccFinishDay As cCalendarDay
        Dim vTmpSuccStart As Date
        Dim vSuccStartDay As cCalendarDay
        Dim vTmpSuccStartDay As cCalendarDay
        Dim vFreeSlackDaysNew As Int64
        Dim vLagAdjustment As Int32
        Dim vPredFinishChg As TimeSpan
        Dim vPredFinishChgDaysP As Int32
        Dim vMaintainIntegrity As Boolean
        Dim vProjCalNo As Integer = mSuccessor.TaskCalendarZid

        vMaintainIntegrity = False

        Select Case mRelationshipType
            Case DalreliaGeneral.eRelationType.FinishToFinish
                'When SuccEF = PredEF + Lag Days (Zero Free Slack)
                'the approach of calculaing the free slack and end date adjustment gives odd results in certain cases
                If LagDays <> 0 Then
                    vSuccFinishDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, CInt(LagDays))
                Else
                    vSuccFinishDay = mProjSpan.Day(mPredecessor.Finish)
                End If
                If vSuccFinishDay IsNot Nothing Then
                    If vSuccFinishDay <> mSuccessor.FinishDay Then
                        vMaintainIntegrity = True
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vSuccFinishDay.Workday(vProjCalNo) = False Then
                                vSuccFinishDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vSuccFinishDay)
                                If vSuccFinishDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewFinishDay is Nothing")
                                    Return False
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            If vWorkDurationDays <= 0 Then
                                'Here the succ is a nonworkday or is a milestone 
                                vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                                vPredFinishChgDaysP = vPredFinishChg.Days
                                'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                                'Only days change.  SoD can't change
                                vTmpSuccStart = vSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                                If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                    vTmpSuccStart = Nothing

                                End If
                            Else
                                vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                            End If
                            If vTmpSuccStart <> Nothing Then
                                mSuccessor.Finish = vSuccFinishDay.DayDate
                                mSuccessor.Start = vTmpSuccStart
                                vMaintainIntegrity = True
                            End If
                            If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                        End If

                    End If
                End If

            Case DalreliaGeneral.eRelationType.FinishToStart
                'When SuccES = PredEF + 1 + Lag Days  (Zero Free Slack)
                'the approach of calculaing the free slack and end date adjustment gives odd results in certain cases
                If LagDays <> 0 Then
                    If LagDays > 0 Then
                        vLagAdjustment = CInt(LagDays - 1)
                    Else
                        vLagAdjustment = CInt(LagDays + 1)
                    End If
                    vTmpSuccStartDay = mProjSpan.WorkDaysFromDay(vProjCalNo, mPredecessor.FinishDay, vLagAdjustment)
                Else
                    Dim vStartDate As Date = mProjSpan.NextWorkDateFromDate(vProjCalNo, mPredecessor.Finish) 'Allow for negative lag.  Start at pred finish or next workdate if pred finsh is on a monwork date and the successor hs a positive lag.  Negatives can cause this slightly odd calc
                    vTmpSuccStartDay = mProjSpan.Day(vStartDate)

                End If

                If vTmpSuccStartDay IsNot Nothing Then
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                    If vTmpSuccStartDay <> mSuccessor.StartDay Then
                        vMaintainIntegrity = True 'this is actually FreeSlack changed, always true.  If free slack still  < free slack must have been removed elsewhere when a lag was positive
                        If mSuccessor.DurationType = DalreliaGeneral.eDurationType.WorkTime Then
                            If vTmpSuccStartDay.Workday(vProjCalNo) = False Then
                                vTmpSuccStartDay = mProjSpan.NextWorkDayFromDay(vProjCalNo, vTmpSuccStartDay)
                                If vTmpSuccStartDay Is Nothing Then
                                    Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - NewStartDay is Nothing")
                                    Return False
                                End If
                            End If
                            vWorkDurationDays = mSuccessor.WorkDurationMinutes
                            mSuccessor.Start = vTmpSuccStartDay.DayDate
                            If mSuccessor.Milestone Then
                                mSuccessor.FinishDay = mSuccessor.StartDay
                            Else
                                mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                            End If
                        Else
                            Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - mSuccessor.DurationType = Cal Span")
                        End If

                    End If
                End If
            Case DalreliaGeneral.eRelationType.StartToFinish
                'When SuccEF = PredES + Lag Days (Zero Free Slack)

                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew <> 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mSuccessor.FinishDay
                    vSuccFinishDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    If vSuccFinishDay IsNot Nothing Then
                        If vWorkDurationDays <= 0 Then
                            'Here the succ is a nonworkday or is a milestone 
                            vPredFinishChg = mSuccessor.Finish.Subtract(mSuccessor.Start)
                            vPredFinishChgDaysP = vPredFinishChg.Days
                            'Succ Start date will have the same hours/minutes(seconds?) from SoD due to Lag days.
                            'Only days change.  SoD can't change
                            vTmpSuccStart = vSuccFinishDay.DayDate.AddDays(0 - vPredFinishChgDaysP) 'Start and Finish have same time
                            If vTmpSuccStart < mProject.ProjSpan.SpanStart Then
                                vTmpSuccStart = Nothing

                            End If
                        Else
                            vTmpSuccStart = mSuccessor.WorkStartDateFromEndDateAndDuration(vSuccFinishDay.DayDate, CLng(vWorkDurationDays))

                        End If
                        If vTmpSuccStart <> Nothing Then
                            mSuccessor.Finish = vSuccFinishDay.DayDate
                            mSuccessor.Start = vTmpSuccStart
                            vMaintainIntegrity = True
                        End If
                    End If
                    If mSuccessor.StartDay Is Nothing Then Debug.Print("cRelationship:MaintainWorkSuccessorIntegrity - Successor StartDay is nothing")
                End If

            Case DalreliaGeneral.eRelationType.StartToStart
                'When SuccES = PredES + Lag Days (Zero Free Slack)
                vFreeSlackDaysNew = FreeSlackDays
                If vFreeSlackDaysNew <> 0 Then
                    vWorkDurationDays = mSuccessor.WorkDurationMinutes
                    vSuccStartDay = mProjSpan.Day(mSuccessor.Start)
                    vSuccStartDay = mProjSpan.WorkDayNumber(mProject, vProjCalNo, vSuccStartDay.WorkDays(vProjCalNo) - vFreeSlackDaysNew)
                    mSuccessor.Start = vSuccStartDay.DayDate
                    mSuccessor.Finish = mSuccessor.EndDateFromStartAndDuration(mSuccessor.Start, CLng(vWorkDurationDays))
                    vMaintainIntegrity = True
                End If
        End Select
        vSuccStartDay = Nothing
        Return vMaintainIntegrity
    End Function


#End Region

    Public ReadOnly Property PredLinkDate() As Date
        Get
            Select Case mRelationshipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return mPredecessor.Finish
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return mPredecessor.Finish
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return mPredecessor.Start
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return mPredecessor.Start
                Case Else
                    Debug.Print("Unknown PredLinkDate Relationship Type: " & mRelationshipType)
                    Return mPredecessor.Finish
            End Select
        End Get
    End Property

    Public ReadOnly Property SuccLinkDate() As Date
        Get
            Select Case mRelationshipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return mSuccessor.Finish
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return mSuccessor.Start
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return mSuccessor.Finish
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return mSuccessor.Start
                Case Else
                    Debug.Print("Unknown SuccLinkDate Relationship Type: " & mRelationshipType)
                    Return mSuccessor.Start
            End Select
        End Get
    End Property
    'old style relationship names
    Public Property RelationShipType() As DalreliaGeneral.eRelationType
        Get
            Return mRelationshipType
        End Get
        Set(value As DalreliaGeneral.eRelationType)
            ' P3 projects pass numeric codes 1 to 4, which are mapped onto the enum here. An
            ' unknown code leaves the type unchanged. The predecessor must be set before this is
            ' assigned.
            If mPredecessor.Properties.P3Project Then
                Select Case CType(value, Int32)
                    Case 1
                        mRelationshipType = DalreliaGeneral.eRelationType.StartToStart
                    Case 2
                        mRelationshipType = DalreliaGeneral.eRelationType.FinishToStart
                    Case 3
                        mRelationshipType = DalreliaGeneral.eRelationType.FinishToFinish
                    Case 4
                        mRelationshipType = DalreliaGeneral.eRelationType.StartToFinish
                    Case Else
                        Debug.Print("Unknown P3 Relationship Type: " & CStr(value))
                End Select
            Else
                mRelationshipType = value
            End If
        End Set
    End Property
    Public ReadOnly Property RelationShipTypeName() As String
        Get
            Select Case mRelationshipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return "FF"
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return "FS"
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return "SF"
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return "SS"
                Case Else
                    Debug.Print("Unknown P3 Relationship Type: " & CStr(mRelationshipType))
                    Return "UN"
            End Select
        End Get
    End Property
    Public ReadOnly Property RelationshipName() As String
        Get
            Select Case RelationShipType
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return "FinishToFinish"
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return "FinishToStart"
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return "StartToFinish"
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return "StartToStart"
                Case Else
                    Return "Unknown"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' An ID of 0 counts as unset. It is filled from the task or, failing that, parsed from the
    ''' link key.
    ''' </summary>
    Public Property SuccessorID() As Int64
        Get
            If mSuccessorID = Nothing Then
                If mSuccessor IsNot Nothing Then
                    mSuccessorID = mSuccessor.ID
                Else
                    mSuccessorID = SuccessorIdFromLinkKey()
                End If
            End If
            Return mSuccessorID
        End Get
        Set(ByVal pValue As Int64)
            mSuccessorID = pValue
        End Set
    End Property
    Public Property PredecessorID() As Int64
        Get
            If mPredecessorID = Nothing Then
                If mPredecessor IsNot Nothing Then
                    mPredecessorID = mPredecessor.ID
                Else
                    mPredecessorID = PredecessorIdFromLinkKey()
                End If
            End If
            Return mPredecessorID
        End Get
        Set(ByVal pValue As Int64)
            mPredecessorID = pValue
        End Set
    End Property
    Public Property IsDriving() As Boolean
        Get
            Return mIsDriving
        End Get
        Set(ByVal pValue As Boolean)
            mIsDriving = pValue
        End Set
    End Property
    Public ReadOnly Property LinkStartPage() As Int32
        Get
            Return mSuccessor.DwgPage
        End Get
    End Property
    ''' <summary>
    ''' Only ever clears mLinkStartOk, when the lag-shifted predecessor point differs from the
    ''' successor point. It never sets it back to True.
    ''' </summary>
    Public ReadOnly Property LinkXStart() As Double
        'relationships do not go backward in time, follow integrity rules
        Get
            Dim vLinkStartX As Double
            Dim vRelationshipLag As Double

            vRelationshipLag = RelationshipLag
            If vRelationshipLag <> 0 Then
                Select Case RelationShipType
                    Case DalreliaGeneral.eRelationType.StartToStart
                        vLinkStartX = mPredecessor.StartDay.XStartPixels + RelationshipLag
                        If vLinkStartX <> mSuccessor.StartDay.XStartPixels Then
                            mLinkStartOk = False
                        End If
                    Case DalreliaGeneral.eRelationType.FinishToFinish
                        vLinkStartX = mPredecessor.FinishDay.XEndPixels + RelationshipLag
                        If vLinkStartX <> mSuccessor.FinishDay.XEndPixels Then
                            mLinkStartOk = False
                        End If
                    Case DalreliaGeneral.eRelationType.FinishToStart
                        vLinkStartX = mPredecessor.FinishDay.XEndPixels + RelationshipLag
                        If vLinkStartX <> mSuccessor.StartDay.XStartPixels Then
                            mLinkStartOk = False
                        End If
                    Case DalreliaGeneral.eRelationType.StartToFinish
                        vLinkStartX = mPredecessor.StartDay.XStartPixels + RelationshipLag
                        If vLinkStartX <> mSuccessor.FinishDay.XEndPixels Then
                            mLinkStartOk = False
                        End If
                    Case Else
                        vLinkStartX = mSuccessor.StartDay.XStartPixels
                End Select
            Else
                Select Case RelationShipType
                    Case DalreliaGeneral.eRelationType.StartToStart
                        vLinkStartX = mSuccessor.StartDay.XStartPixels
                    Case DalreliaGeneral.eRelationType.FinishToFinish
                        vLinkStartX = mSuccessor.FinishDay.XEndPixels
                    Case DalreliaGeneral.eRelationType.FinishToStart
                        vLinkStartX = mSuccessor.StartDay.XStartPixels
                    Case DalreliaGeneral.eRelationType.StartToFinish
                        vLinkStartX = mSuccessor.FinishDay.XEndPixels
                    Case Else
                        vLinkStartX = mSuccessor.StartDay.XStartPixels
                End Select
            End If
            Return vLinkStartX
        End Get
    End Property
    Public ReadOnly Property LinkYStart() As Double
        Get
            Return mSuccessor.YLoc
        End Get
    End Property
    Public ReadOnly Property LinkXEnd() As Double
        Get
            Select Case RelationShipType
                Case DalreliaGeneral.eRelationType.StartToStart
                    Return mPredecessor.StartDay.XStartPixels
                Case DalreliaGeneral.eRelationType.FinishToFinish
                    Return mPredecessor.FinishDay.XEndPixels
                Case DalreliaGeneral.eRelationType.FinishToStart
                    Return mPredecessor.FinishDay.XEndPixels
                Case DalreliaGeneral.eRelationType.StartToFinish
                    Return mPredecessor.StartDay.XStartPixels
                Case Else
                    Return mPredecessor.FinishDay.XEndPixels
            End Select
        End Get
    End Property
    Public ReadOnly Property LinkYEnd() As Double
        Get
            Return mPredecessor.YLoc
        End Get
    End Property
    Public ReadOnly Property LinkEndPage() As Int32
        Get
            Return mPredecessor.DwgPage
        End Get
    End Property

    ''' <summary>
    ''' Registers the link in the same four task collections as the constructor. It assigns no GUID,
    ''' ID or project.
    ''' </summary>
    Public Sub Create(ByVal pPredTask As cTask, ByVal pSuccTask As cTask, Optional ByVal pType As DalreliaGeneral.eRelationType = DalreliaGeneral.eRelationType.FinishToStart, Optional ByVal pLagMinutes As Long = 0)
        SuccessorID = CStr(pSuccTask.ID)
        PredecessorID = CStr(pPredTask.ID)
        RelationShipType = pType
        RelationshipLag = pLagMinutes
        Predecessor = pPredTask
        Successor = pSuccTask
        pPredTask.TaskRelationships.Add(Me)
        pSuccTask.TaskRelationships.Add(Me)
        pSuccTask.Predecessors.Add(pPredTask, False)
        pPredTask.Successors.Add(pSuccTask, False)
    End Sub
    ''' <summary>
    ''' Called only when both tasks are set. It also caches the project calendar for later slack and
    ''' integrity calls.
    ''' </summary>
    Private Sub UpdateTasksAfterLoad()
        mPredecessor.TaskRelationships.Add(Me)
        mSuccessor.TaskRelationships.Add(Me)
        mSuccessor.Predecessors.Add(mPredecessor, False)
        mPredecessor.Successors.Add(mSuccessor, False)
        mProjSpan = mProject.ProjSpan
    End Sub

    ''' <summary>
    ''' Keys have the form pred:succ:..., so "12:34:1" gives 12. A key with no colon gives 0. The
    ''' text is converted implicitly to Int64, so a part that is not a number throws.
    ''' </summary>
    Public Function PredecessorIdFromLinkKey() As Int64
        Dim vStrId As String
        Dim vPredCount As Int32
        'The relationship keys are pred:succ:..., the predecessor Id comes first
        vPredCount = InStr(1, mID, ":") - 1 'Get the predId
        If vPredCount > 0 Then
            vStrId = Strings.Mid(mID, 1, vPredCount)
            Return vStrId
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' For "12:34:1" the successor starts at position 4 and the second colon is at 6, so the length
    ''' is 2 and the result is "34". A key without a second colon gives 0.
    ''' </summary>
    Public Function SuccessorIdFromLinkKey() As Int64
        Dim vStrId As String
        Dim vSuccCount As Int32
        Dim vPredCount As Int32
        Dim vSuccIDLen As Int32
        vPredCount = InStr(1, mID, ":") + 1
        vSuccCount = InStr(vPredCount, mID, ":") - 1
        vSuccIDLen = vSuccCount - vPredCount + 1 'width of successor Id in the key
        If vSuccIDLen > 0 Then
            vStrId = Strings.Mid(mID, vPredCount, vSuccIDLen)
            Return vStrId
        Else
            Return Nothing
        End If
    End Function
End Class
