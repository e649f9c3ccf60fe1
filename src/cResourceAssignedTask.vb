' Links a task to the quantity of a resource assigned to it, and writes and reads that link as one
' record of a binary project file. Save and Load must agree on the record layout. Load recovers
' only the task ID, and ResetCollectionsAfterLoad looks up the task object afterwards, so it must
' run before ID or Save is used on a loaded instance.
Option Strict Off
Option Explicit On
<Serializable()>  Public Class cResourceAssignedTask
	Private mTask As cTask
	Private mTaskID As Long
	Dim mResourceQuantity As Integer

    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try

            With pBF
                ' The record layout is a type byte, the task ID, the quantity, then an end marker,
                ' and Load reads the fields in this order.
                .Write(CByte(eRecordType.recResourceAssignedTask))
                .Write(mTask.ID)
                .Write(mResourceQuantity)
                ' Written as an Integer, so four bytes are written, matching ReadInt32 in
                ' Load.
                .Write(CInt(eEndRecordType.recResourceAssignedTask))
            End With
            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Resource Assigned to Task:" & CStr(mTaskID) & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function


    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Try
            Dim mybytetype As Byte
            Dim msg As String
            Dim lEndRecord As Integer
            With pBF
                ' If the leading byte is not this record type, Load returns False without reading
                ' any more of the record.
                mybytetype = .ReadByte
                If mybytetype = eRecordType.recResourceAssignedTask Then
                    ' Only the ID is kept here, and mTask stays unset until
                    ' ResetCollectionsAfterLoad resolves it.
                    mTaskID = .ReadInt64
                    mResourceQuantity = .ReadInt32
                    If DebugLevel1 > 2 Then
                        msg = "Loaded ResourceAssigned Task:" & mTaskID.ToString & " -   Qty:" & mResourceQuantity.ToString
                        LogMessage(LogFileName, msg)
                    End If

                    ' Files written before build 126 have no end marker, so reading one there
                    ' would consume bytes of the next record.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        lEndRecord = .ReadInt32
                        If lEndRecord = eEndRecordType.recResourceAssignedTask Then
                            Load = True
                        Else
                            MsgBox("Error Reading Resource Assigned Task Record")
                            Load = False
                        End If
                    Else
                        Load = True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load ResourceAssignedTask - Invalid Record")
                    Load = False
                End If
            End With
        Catch ex As Exception
            ' Any read failure, such as reaching the end of the stream, makes Load return False.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cResourceAssignedTask - " & ex.Message)
            Load = False
        End Try
    End Function


    Public Sub ResetCollectionsAfterLoad(ByVal pTasks As colTasks)
        ' If the ID is zero or negative, mTask is left as it was.
        If mTaskID > 0 Then
            mTask = pTasks.Item(mTaskID)
        End If
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Because this sets mTask directly, the instance needs no ResetCollectionsAfterLoad call, and
    ''' mTaskID stays 0.
    ''' </summary>
    Public Sub New(ByVal pTask As cTask, ByVal pResourceQuanity As Integer)
        MyBase.New()
        mTask = pTask
        mResourceQuantity = pResourceQuanity
    End Sub

    Public ReadOnly Property ID() As Long
		Get
			' Reads through mTask rather than mTaskID, so it needs the constructor or
			' ResetCollectionsAfterLoad to have set mTask.
			ID = mTask.ID
		End Get
	End Property

	Public Property ResourceQuantity() As Integer
		Get
			ResourceQuantity = mResourceQuantity
		End Get
		Set(ByVal Value As Integer)
			mResourceQuantity = Value
		End Set
	End Property
End Class
