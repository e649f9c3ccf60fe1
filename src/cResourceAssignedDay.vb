' Records how much of one resource is assigned to one calendar day, and writes or reads that as a
' small binary record. Save writes the day's date and the resource's ID rather than the objects,
' so after Load only mDate and mResourceID are set. ResetCollectionsAfterLoad then looks the day
' up in the project span and the resource in the project's resource list. ID and DayDate read
' through mDay, so they need the day object to be attached.
Imports System.IO

<Serializable()> Public Class cResourceAssignedDay

#Region "Instance Variables"
    Private mDay As cCalendarDay
    Private mDate As Date

    Private mAssignedQuantity As Single = 0
    Private mResource As cResource
    Private mResourceID As Long
    Private mOverThreshold As Boolean = False

#End Region

#Region "Save and Load"
    ''' <summary>
    ''' mDay must be set, since the date is taken from it rather than from mDate. The resource ID is
    ''' refreshed from the attached resource before writing, and a missing resource is written as 0.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recResourceAssignedDay)) 'cResourceAssignedDay
                .Write(mDay.DayDate.ToBinary)
                If mResource Is Nothing Then
                    mResourceID = 0
                Else
                    mResourceID = mResource.ID
                End If
                .Write(mResourceID)
                .Write(mAssignedQuantity)
                .Write(CInt(eEndRecordType.recResourceAssignedDay))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Resource Assigned To Day:" & mDate.ToString & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Fills only mDate, mResourceID and the quantity; mDay and mResource stay unset until
    ''' ResetCollectionsAfterLoad. pProject must carry a file version, which decides whether an end
    ''' marker follows the record (build 126 and later).
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        With pBF
            Try
                Dim aByte As Byte = .ReadByte
                If aByte = eRecordType.recResourceAssignedDay Then 'cResourceAssignmentDay
                    mDate = LoadDate(pBF)
                    mResourceID = .ReadInt64
                    mAssignedQuantity = .ReadSingle

                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded ResourceAssigned Day:" & mDate.ToString & " - " & mResourceID.ToString & "  Cnt:" & mAssignedQuantity.ToString)

                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Int32 = .ReadInt32
                        If lEndRecord = eEndRecordType.recResourceAssignedDay Then Return True
                        MsgBox("Error Reading Resource Assigned Day Record")
                        Return False
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load ResourceAssignedDay - Invalid Record")
                    Return False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cResourceAssignedDay - " & ex.Message)
                Return False
            End Try
        End With

    End Function

    '*** Fix up any references that do not get restored in Binary Serialization
    '*** Call this after restoring the array from the file
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject)
        If IsDate(mDate) Then mDay = pProject.ProjSpan.Day(mDate)
        ' An ID of 0, as written for a missing resource, leaves mResource unset.
        If mResourceID > 0 Then mResource = pProject.Resources.Item(mResourceID)

    End Sub


#End Region

#Region "Initialization"
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Attaches the day and resource directly, so no reset is needed afterwards; mDate keeps its
    ''' default, as only Load fills it.
    ''' </summary>
    Public Sub New(ByVal pDay As cCalendarDay, ByVal pResource As cResource, ByVal pTaskAssignedQuantity As Single)
        mDay = pDay
        mAssignedQuantity = pTaskAssignedQuantity
        mResource = pResource
    End Sub

#End Region

    ''' <summary>
    ''' Returns the calendar day's ID, which colResourcesAssignedDailyTotals.Add hands back to its
    ''' caller.
    ''' </summary>
    Public ReadOnly Property ID() As Long
        Get
            Return mDay.ID
        End Get
    End Property


    Public Property Day() As cCalendarDay
        Get
            Return mDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mDay = Value
        End Set
    End Property
    Public ReadOnly Property DayDate() As Date
        Get
            Return mDay.DayDate
        End Get
    End Property

    Public Property AssignedQuantity() As Single
        Get
            Return mAssignedQuantity
        End Get
        Set(ByVal Value As Single)
            mAssignedQuantity = Value
        End Set
    End Property
    Public Property OverThresholdWarning() As Boolean
        Get
            Return mOverThreshold
        End Get
        Set(ByVal value As Boolean)
            mOverThreshold = value
        End Set
    End Property
    Public Property Resource() As cResource
        Get
            Return mResource
        End Get
        Set(ByVal Value As cResource)
            mResource = Value
        End Set
    End Property


End Class
