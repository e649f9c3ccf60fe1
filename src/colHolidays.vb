' Keeps a project's holidays keyed by date, so each date holds at most one holiday and the value
' list reads in date order. Save and Load write and read one binary record: a type byte, the
' collection ID, a version, the cloned-from ID, the highest ID, a count, each holiday's own record
' and an end marker. SaveHolidaysToFile and LoadHolidaysFromFile wrap that record in a file. Add
' hands out IDs above mMaxID and replaces any holiday on the same date. After runtime
' deserialization the holidays are renumbered from 1 in date order.
Imports System.Runtime.Serialization
<Serializable()> Public Class colHolidays
    Private mID As Long = 0
    Private mClonedFromID As Long = 0
    Private mMaxID As Long = 0

    ''' <summary>
    ''' Keying by date means a second holiday on the same date replaces the first in Add. It also
    ''' means a duplicate date in a loaded file makes Load fail.
    ''' </summary>
    Private mHolidays As New SortedList(Of Date, cHoliday)
    ''' <summary>
    ''' This is a live view of mHolidays' values, not a copy: it follows every Add, Remove and
    ''' Clear. That is why ResetMaxID copies the holidays to a separate list before clearing.
    ''' </summary>
    Private mHolidayList As IList(Of cHoliday) = mHolidays.Values
    ''' <summary>
    ''' Holds the format version of the last loaded record; Load uses its build number to decide
    ''' whether an end marker follows.
    ''' </summary>
    Private mDalreliaVersionNumber As Version


    ''' <summary>
    ''' A failed holiday Save returns False with no message, while an exception from the writer
    ''' shows a message box and returns False. In either case part of the record may already be
    ''' written.
    ''' </summary>
    Public Function Save(pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(RecordTypes.Holidays))
                .Write(mID)
                ' The running application's version is written here, so a Load of build 132 or
                ' later can tell which layout follows.
                SaveVersionNumber(pBF, My.Application.Info.Version)
                .Write(mClonedFromID)
                .Write(mMaxID)

                ' An empty collection still writes a count of 0, so Load always finds the same
                ' layout.
                If mHolidays.Count > 0 Then
                    .Write(mHolidays.Count)
                    For Each lHoliday As cHoliday In mHolidayList
                        If lHoliday.Save(pBF) = False Then
                            Return False
                        End If
                    Next
                Else
                    .Write(0)
                End If

                ' The closing marker lets Load detect a misaligned stream; Load checks it only
                ' when the stored build is 126 or above.
                .Write(CInt(eEndRecordType.recHolidayCollection))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Holidays:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads the layout Save writes, starting at the record's type byte. It returns False on a
    ''' wrong type byte, a failed holiday, a bad end marker or any exception, and exceptions are
    ''' only logged. Holidays read before a failure stay in the list.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As IO.BinaryReader) As Boolean
        With pBF
            Try
                Dim lRecordType As Byte = .ReadByte
                If lRecordType = RecordTypes.Holidays Then
                    mID = .ReadInt64
                    ' Records from builds below 132 carry no version field here, so the project's
                    ' file version is used instead; with no project the field is always read. For
                    ' example, a project file at build 130 skips the read, and the end-marker test
                    ' below then uses 130.
                    If pProject Is Nothing Then
                        mDalreliaVersionNumber = LoadVersionNumber(pBF)
                    ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                        mDalreliaVersionNumber = LoadVersionNumber(pBF)
                    Else
                        mDalreliaVersionNumber = pProject.sLoadFileVersion
                    End If

                    mClonedFromID = .ReadInt64
                    ' mMaxID comes from the file and is then raised below if any loaded holiday
                    ' has a higher ID.
                    mMaxID = .ReadInt64
                    Dim lHolidayCount As Integer = .ReadInt32
                    ' The list is cleared before the holidays are read, so a count of zero
                    ' leaves it empty.
                    mHolidays.Clear()
                    If lHolidayCount > 0 Then
                        For i As Integer = 1 To lHolidayCount
                            Dim lHoliday As New cHoliday
                            If lHoliday.Load(pProject, pBF) = True Then
                                ' SortedList.Add throws on a date that is already present, and the
                                ' Catch turns that into a False result.
                                mHolidays.Add(lHoliday.HolidayDate, lHoliday)
                                If lHoliday.ID > mMaxID Then mMaxID = lHoliday.ID
                            Else
                                Return False
                            End If
                        Next
                    End If
                    If DebugLevel1 > 6 Then
                        Dim lDebugMessage As String = "Loaded Holidays:" & mID.ToString & " - " & mHolidays.Count
                        LogMessage(LogFileName, lDebugMessage)
                    End If
                    ' Builds below 126 wrote no end marker, so reading one there would consume
                    ' bytes belonging to the next record.
                    If mDalreliaVersionNumber.Build >= 126 Then
                        Dim lEndRecord As Integer = pBF.ReadInt32
                        If lEndRecord = eEndRecordType.recHolidayCollection Then
                            Return True
                        Else
                            MsgBox("Error Reading Holiday Collection Record", MsgBoxStyle.OkOnly)
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Holidays - Invalid Record")
                    Return False
                End If
            Catch ex As Exception
                Dim lErrString As String = ex.Message
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Holidays - " & lErrString)
                Return False
            End Try
        End With
    End Function
    ''' <summary>
    ''' Returns the path written, or an empty string on any failure. With no name given, it writes
    ''' Holidays.chf in the default project folder under My Documents. File.Create overwrites an
    ''' existing file.
    ''' </summary>
    Public Function SaveHolidaysToFile(Optional pFileName As String = "") As String
        Dim lFileSpec As String
        Dim lFile As IO.FileStream = Nothing
        Try
            If pFileName = "" Then
                Dim lpath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(lpath)
                lFileSpec = lpath & "\Holidays.chf"
            Else
                lFileSpec = pFileName
            End If

            lFile = IO.File.Create(lFileSpec)
            Dim lBF As New IO.BinaryWriter(lFile)
            ' When Save fails, the partly written file is left on disk.
            If Save(lBF) = False Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Holidays - Invalid Record")
                lFile.Close()
                Return ""
            End If
            lFile.Close()
            Return lFileSpec
        Catch ex As Exception
            Debug.Print("Unable to Save Holidays to File: " & ex.Message)
            MsgBox("Unable to Save Holidays to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If Not lFile Is Nothing Then lFile.Close()
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' With no name given, it tries Holidays.chf in the default project folder under My Documents,
    ''' then falls back to the application folder. A missing named file shows a message. Open errors
    ''' and a failed Load are only printed or logged, leaving whatever Load had already read.
    ''' </summary>
    Public Sub LoadHolidaysFromFile(pProject As cDalreliaProject, Optional pFileName As String = "")
        Dim lFileSpec As String
        Dim lFile As IO.FileStream = Nothing
        Try
            If pFileName = "" Then
                lFileSpec = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\Holidays.chf"
                If Not IO.File.Exists(lFileSpec) Then
                    lFileSpec = My.Application.Info.DirectoryPath & "\Holidays.chf"
                End If
            Else
                lFileSpec = pFileName
                If Not IO.File.Exists(lFileSpec) Then
                    MsgBox("File Not Found: " & vbCrLf & lFileSpec, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            lFile = IO.File.OpenRead(lFileSpec)
        Catch ex As Exception
            Debug.Print("frmHolidays:LoadFromFile - OpenRead: " & ex.Message)
            If Not lFile Is Nothing Then lFile.Close()
            Exit Sub
        End Try
        Dim lBF As New IO.BinaryReader(lFile)

        Try
            If Load(pProject, lBF) = False Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Holidays - Invalid Holiday Record")
            End If
            lFile.Close()
        Catch ex As Exception
            Debug.Print("frmHolidays:LoadFromFile: " & ex.Message)
            If Not lFile Is Nothing Then lFile.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The copy records this collection's ID in ClonedFromID and keeps its own ID at 0. Each cloned
    ''' holiday goes through the copy's Add, so the copy's mMaxID ends at least at the highest
    ''' cloned ID.
    ''' </summary>
    Public Function Clone() As colHolidays
        Dim lClonedCollection As New colHolidays
        With lClonedCollection
            .ClonedFromID = mID

            For Each lHoliday As cHoliday In mHolidayList
                .Add(lHoliday.Clone)
            Next
        End With
        Return lClonedCollection
    End Function
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lString As String = "....>OnDeserializing colHolidays"
            LogMessage(LogFileName, lString)
        End If

    End Sub
    ''' <summary>
    ''' A missing list is rebuilt together with its live view, and a non-empty one is renumbered by
    ''' ResetMaxID.
    ''' </summary>
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lString As String = "....>OnDeserialized colHolidays:" & mID.ToString
            LogMessage(LogFileName, lString)
        End If
        If mHolidays Is Nothing Then
            mHolidays = New SortedList(Of Date, cHoliday)
            mHolidayList = mHolidays.Values
        ElseIf mHolidays.Count > 0 Then
            ResetMaxID()
        End If

    End Sub
    ''' <summary>
    ''' Renumbers the holidays 1, 2, 3 and so on in date order, then rebuilds mHolidays through Add.
    ''' For example, Jan 5 with ID 3 and Mar 1 with ID 7 become IDs 1 and 2. Add only raises mMaxID,
    ''' so mMaxID keeps its old value if that was higher.
    ''' </summary>
    Private Sub ResetMaxID()
        ' A separate list is needed because mHolidayList is a view of mHolidays and would empty on
        ' Clear.
        Dim returnList As New SortedList(Of Date, cHoliday)
        Dim tList As IList(Of cHoliday) = returnList.Values
        Dim lID As Integer = 1
        For Each lHoliday As cHoliday In mHolidayList
            lHoliday.ID = lID
            returnList.Add(lHoliday.HolidayDate, lHoliday)
            lID += 1
        Next
        mHolidays.Clear()
        For Each lHoliday As cHoliday In tList
            Add(lHoliday)
        Next
    End Sub

    Public Property ClonedFromID As Long
        Get
            Return mClonedFromID
        End Get
        Set(value As Long)
            mClonedFromID = value
        End Set
    End Property

    Public ReadOnly Property HolidayList As IList(Of cHoliday)
        Get
            Return mHolidayList
        End Get
    End Property

    ''' <summary>
    ''' Returns the number of holidays visited, not the number Add accepted; passing Nothing gives
    ''' 0.
    ''' </summary>
    Public Function Add(pHolidays As colHolidays) As Long
        If pHolidays Is Nothing Then Return 0
        Dim lCount As Integer

        For Each lHoliday As cHoliday In pHolidays.HolidayList
            lCount += 1
            Add(lHoliday)
        Next
        Return lCount
    End Function

    ''' <summary>
    ''' Replaces any holiday on the same date, then sets the ID: an ID of 0 becomes mMaxID + 1 (6
    ''' when mMaxID is 5), and a higher ID raises mMaxID. The holiday's ID is changed in place.
    ''' Returns the ID, or 0 if the insert throws.
    ''' </summary>
    Public Function Add(ByRef Value As cHoliday) As Long
        If mHolidays.ContainsKey(Value.HolidayDate) Then Remove(Value)
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = mMaxID
        ElseIf Value.ID > mMaxID Then
            mMaxID = Value.ID
        End If
        Try
            mHolidays.Add(Value.HolidayDate, Value)
        Catch ex As Exception
            Debug.Print("colHolidays:Add: " & ex.Message)
            Return 0
        End Try
        Return Value.ID
    End Function

    Public Property ID As Long
        Get
            Return mID
        End Get
        Set(value As Long)
            mID = value
        End Set
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return mHolidays.Count
        End Get
    End Property

    ''' <summary>
    ''' A date with no holiday is simply ignored.
    ''' </summary>
    Public Sub Delete(pDate As Date)
        Try
            mHolidays.Remove(pDate)
        Catch ex As Exception
            Debug.Print("colHolidays:Delete - " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes whatever holiday sits on Value's date, even if it is a different object.
    ''' </summary>
    Public Sub Remove(Value As cHoliday)
        Try
            mHolidays.Remove(Value.HolidayDate)
        Catch ex As Exception
            Debug.Print("colHolidays:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing is reserved, so repeated calls return the same value until Add raises mMaxID.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mMaxID + 1
    End Function

    ''' <summary>
    ''' The key match includes the time of day; returns Nothing when no holiday has exactly this
    ''' date.
    ''' </summary>
    Public Default ReadOnly Property Item(pDate As Date) As cHoliday
        Get
            Dim lHoliday As cHoliday = Nothing
            If mHolidays.TryGetValue(pDate, lHoliday) Then Return lHoliday
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' pIndex is 1-based in date order, so 1 gives the earliest holiday. An index outside 1 to
    ''' Count returns Nothing.
    ''' </summary>
    Public ReadOnly Property ItemIndexOf(pIndex As Integer) As cHoliday
        Get
            Try
                Return mHolidayList.Item(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colHolidays:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

End Class
