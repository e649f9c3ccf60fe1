''' <summary>
''' Holds link records keyed by a numeric ID in a sorted list, and builds them from delimited text
''' rows. TextHeader must be set before ProcessRecord is called, because its trimmed column names
''' decide which field of each row fills which property of a new cTextLinkRecord. Add then stores
''' that record and assigns the next free ID when the record's ID is 0. A bad row raises an
''' OK/Cancel message box, and ProcessRecord returns False only when the user picks Cancel, so the
''' caller can stop reading. Clone copies each record into a new collection that remembers the
''' source ID.
''' </summary>
<Serializable()> _
Public Class colTextLinkRecords

    Private mID As Long = 0
    Private mMaxID As Long = 0
    Private mClonedFromID As Long = 0
    Private mName As String

    Private mTextRecords As New SortedList(Of Long, cTextLinkRecord)
    ''' <summary>
    ''' Live view of mTextRecords' values in key order. It must be refreshed whenever mTextRecords
    ''' is replaced, as the TextRecords setter does.
    ''' </summary>
    Private mTextRecordList As IList(Of cTextLinkRecord) = mTextRecords.Values

    Private mTextHeader() As String
    Private mTextHeaderUpperBound As Integer

    Property TextHeader() As String()
        Get
            Return mTextHeader
        End Get
        Set(ByVal value As String())
            mTextHeader = value
            ' The upper bound is kept, not the count, because ProcessRecord compares it with
            ' UBound of each row.
            mTextHeaderUpperBound = UBound(mTextHeader)
            For i As Integer = 0 To mTextHeaderUpperBound


                ' Only spaces are trimmed, so padded column names still match the names checked in
                ' ProcessRecord.
                mTextHeader(i) = mTextHeader(i).Trim(" "c)
            Next i
        End Set
    End Property

    Function ProcessRecord(ByVal pTextRecord() As String) As Boolean
        Dim lMessage As String
        Dim lMessageResult, i As Integer
        Dim lTextHeader, lTextData As String

        Dim lSuccessfulRead As Boolean
        Dim lColumnCount As Integer

        lColumnCount = UBound(pTextRecord)

        ' A row is mapped only when it has exactly as many fields as the header. For example, a
        ' 4-column header has bound 3, so a row of 5 fields (bound 4) stops here. The first five
        ' fields are shown only when the bound exceeds 4, so indexing them stays in range.
        If lColumnCount <> mTextHeaderUpperBound Then
            If lColumnCount > 4 Then
                lMessage = "Invalid Activity Record" & vbCrLf _
                    & pTextRecord(0).ToString & "," _
                    & pTextRecord(1).ToString & "," _
                    & pTextRecord(2).ToString & "," _
                    & pTextRecord(3).ToString & "," _
                    & pTextRecord(4).ToString
            Else
                lMessage = "Invalid Activity Record"
            End If

            lMessageResult = MsgBox(lMessage, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)

            If lMessageResult = MsgBoxResult.Cancel Then
                Return False

            Else : Return True
            End If


        End If

        Try

            Dim lTextLinkRecord As New cTextLinkRecord

            With lTextLinkRecord

                ' Any recognised column with a usable value sets this flag, so one good field is
                ' enough to add the record. A non-numeric ID or lag is skipped and leaves that
                ' property unset.
                lSuccessfulRead = False

                ' Convert input text fields to link record fields
                ' ----------------------------------------------------
                For i = 0 To mTextHeaderUpperBound
                    lTextHeader = mTextHeader(i)
                    lTextData = pTextRecord(i)

                    ' Header names match regardless of case, and columns with any other name are
                    ' ignored.
                    Select Case lTextHeader.ToUpper
                        Case "PREDID"
                            If IsNumeric(lTextData) Then
                                .PredID = CLng( _
                                lTextData)
                                lSuccessfulRead = True
                            End If

                        Case "SUCCID"
                            If IsNumeric(lTextData) Then
                                .SuccID = _
                                    CLng(lTextData)
                                lSuccessfulRead = True
                            End If

                        Case "LINKTYPE"
                            .LinkTypeString = lTextData.TrimEnd

                            lSuccessfulRead = True

                        Case "LINKLAG"
                            If IsNumeric(lTextData) Then

                                .LinkLag = CLng(lTextData)
                                lSuccessfulRead = True
                            End If

                    End Select
                Next i
            End With

            'Add any valid links
            If lSuccessfulRead Then
                Me.Add(lTextLinkRecord)
            ElseIf lColumnCount > 5 Then
                lMessage = "Invalid Link Record" & vbCrLf _
                    & pTextRecord(0).ToString & "," _
                    & pTextRecord(1).ToString & "," _
                    & pTextRecord(2).ToString & "," _
                    & pTextRecord(3).ToString & "," _
                    & pTextRecord(4).ToString

                lMessageResult = MsgBox(lMessage, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)
                If lMessageResult = MsgBoxResult.Cancel Then
                    Return False

                Else : Return True
                End If

            Else : lMessage = "Invalid Link Record"

                lMessageResult = MsgBox(lMessage, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)
                If lMessageResult = MsgBoxResult.Cancel Then
                    Return False

                Else : Return True
                End If

            End If

        Catch ex As Exception
            ' Conversion failures end up here, such as a numeric value too large for CLng.
            If lColumnCount > 4 Then
                lMessage = "Invalid Link Record" & vbCrLf _
                    & pTextRecord(0).ToString & "," _
                    & pTextRecord(1).ToString & "," _
                    & pTextRecord(2).ToString & "," _
                    & pTextRecord(3).ToString & "," _
                    & pTextRecord(4).ToString
            Else
                lMessage = "Invalid Link Record"
            End If
            lMessageResult = MsgBox(lMessage, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)
            If lMessageResult = MsgBoxResult.Cancel Then
                Return False

            Else : Return True
            End If

        End Try
        Return True


    End Function
    Function Clone() As colTextLinkRecords
        Dim lClone As New colTextLinkRecords

        With lClone
            ' The clone's own ID stays 0. Add keeps each copied record's ID unless that ID is 0.
            .ClonedFromID = Me.mID
            .Name = Me.mName
            For Each lTextLinkRecord As cTextLinkRecord In Me.mTextRecordList
                .Add(lTextLinkRecord.Clone)
            Next

        End With

        Return lClone

    End Function

    Property ClonedFromID() As Long
        Get
            Return Me.mClonedFromID
        End Get
        Set(ByVal Value As Long)
            Me.mClonedFromID = Value

        End Set
    End Property

    Public Overrides Function ToString() As String
        ' As a side effect, an empty or unset Name is filled in permanently from the ID padded to
        ' three digits. For example, ID 7 gives "#007".
        If Name = "" Then Name = "#" & Format(Me.mID, "000")
        Return Name
    End Function

    Property TextRecords() As SortedList(Of Long, cTextLinkRecord)
        Get
            Return mTextRecords
        End Get

        Set(ByVal Value As SortedList(Of Long, cTextLinkRecord))
            mTextRecords = Value
            mTextRecordList = mTextRecords.Values
        End Set
    End Property
    ReadOnly Property TextRecordList() As IList(Of cTextLinkRecord)
        Get
            Return mTextRecordList
        End Get
    End Property
    Function Add(ByRef Value As cTextLinkRecord) As Long

        ' A record whose ID is already present replaces the stored one instead of being added
        ' twice.
        If Me.mTextRecords.ContainsKey(Value.ID) Then
            Remove(Value)
        End If

        ' ID 0 means unassigned. mMaxID only advances here, so the loop skips keys that were added
        ' with explicit IDs. For example, with mMaxID 0 and keys 1 and 2 taken, the new record
        ' gets ID 3.
        If Value.ID = 0 Then
            Do
                mMaxID += 1
            Loop While mTextRecords.ContainsKey(mMaxID)
            Value.ID = mMaxID
        End If
        Try
            mTextRecords.Add(Value.ID, Value)
        Catch ex As Exception
            Debug.Print("colTextRecords:Add: " & ex.Message)
            ' Returning Nothing from a Long function yields 0, which the caller sees as a failed
            ' add.
            Return Nothing
        End Try

        Add = Value.ID
    End Function

    ReadOnly Property Count() As Integer
        Get
            Count = mTextRecords.Count
        End Get
    End Property
    Sub Remove(ByVal Value As cTextLinkRecord)
        Try
            ' Removing a key that is not present leaves the list unchanged.
            mTextRecords.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colTextRecords:Remove: " & ex.Message)
        End Try
    End Sub
    Default ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cTextLinkRecord

        Get
            Try
                ' The index is 1-based: pIndex 1 returns the record with the smallest ID. An
                ' out-of-range index returns Nothing.
                Return mTextRecordList(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colTextRecords:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

    Public Function GetUniqueID() As Long
        ' The ID is not reserved, and it can equal a key that was added with an explicit ID above
        ' mMaxID.
        Return mMaxID + 1
    End Function

    Public ReadOnly Property Item(ByVal pKey As Long) As cTextLinkRecord
        Get
            Dim lTextRecord As cTextLinkRecord = Nothing

            ' A missing key returns Nothing instead of raising an error.
            If mTextRecords.TryGetValue(pKey, lTextRecord) Then
                Return lTextRecord

            Else : Return Nothing
            End If

        End Get
    End Property

    Property ID() As Long
        Get
            Return Me.mID
        End Get
        Set(ByVal Value As Long)
            Me.mID = Value
        End Set
    End Property
    Property Name() As String
        Get
            Return Me.mName
        End Get
        Set(ByVal Value As String)
            Me.mName = Value
        End Set
    End Property

End Class
