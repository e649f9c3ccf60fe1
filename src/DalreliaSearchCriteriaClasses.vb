' Holds the settings for five kinds of search (activity code, activity ID, activity name, activity
' number and band name) and writes each one to a binary project stream and reads it back. Each
' class is a plain settings holder: one of two constructors fills it, properties expose the
' fields, and Save and Load form a matched pair. Save writes a leading record-type Int32, the ID,
' the search type, the type-specific fields and a closing end-record Int32. Load must read exactly
' that sequence in the same order and checks both markers. Both report failure by returning False
' rather than throwing, and Option Strict Off lets enum fields take ReadInt32 results and be
' exposed as Integer or String without explicit casts.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.IO

''' <summary>
''' Criteria that match activities against up to three activity search codes, combined according to
''' SearchMethod. Each code slot may be Nothing, and Save and Load carry that absence through an
''' Int32 zero placeholder.
''' </summary>
Public Class cSearchActCodeCriteria
    Private mID As Integer
    ''' <summary>
    ''' Starts as ActivityCode. Only Load can replace it, and Load stores whatever value the stream
    ''' holds.
    ''' </summary>
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ActivityCode
    ''' <summary>
    ''' The three code slots are optional. A Nothing slot is saved as a single Int32 zero instead of
    ''' a nested record.
    ''' </summary>
    Private mSearchCode1 As cActivitySearchCode
    Private mSearchCode2 As cActivitySearchCode
    Private mSearchCode3 As cActivitySearchCode
    Private mSearchIgnoreCase As Boolean
    ''' <summary>
    ''' An enum here, while the name and band criteria keep the equivalent choice as a Boolean, so
    ''' it is saved as four bytes rather than one.
    ''' </summary>
    Private mSearchMethod As DalreliaSearch.eSearchMethod
    Private mOutputSelectActivities As Boolean
    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    ''' <summary>
    ''' Leaves every field at its default so that Load can fill the object from a stream.
    ''' </summary>
    Public Sub New()
        'Empty NEW
    End Sub

    ''' <summary>
    ''' SearchIgnoreCase is not a parameter and stays False until it is set through its property.
    ''' The ID likewise stays 0.
    ''' </summary>
    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchCode1 As cActivitySearchCode, ByVal pSearchCode2 As cActivitySearchCode, ByVal pSearchCode3 As cActivitySearchCode, ByVal pSearchMethod As DalreliaSearch.eSearchMethod, ByVal pOutputSelectActivities As Boolean)

        ' True selects every project activity. False limits the search to the current selection.
        If pSearchSourceAll = True Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If
        mSearchCode1 = pSearchCode1
        mSearchCode2 = pSearchCode2
        mSearchCode3 = pSearchCode3
        mSearchMethod = pSearchMethod
        mOutputSelectActivities = pOutputSelectActivities

    End Sub

    ''' <summary>
    ''' Typed as Integer rather than eSearchSource, so callers get and set the raw numeric value.
    ''' Option Strict Off converts between it and the enum field implicitly.
    ''' </summary>
    Public Property SourceActivitiesToSearch() As Integer
        Get
            SourceActivitiesToSearch = mSourceActivitiesToSearch
        End Get
        Set(ByVal value As Integer)
            mSourceActivitiesToSearch = value
        End Set
    End Property


    Public Property OutputSelectActivities() As Boolean
        Get
            OutputSelectActivities = mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property


    Public Property SearchCode1() As cActivitySearchCode
        Get
            SearchCode1 = mSearchCode1
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mSearchCode1 = Value
        End Set
    End Property


    Public Property SearchCode2() As cActivitySearchCode
        Get
            SearchCode2 = mSearchCode2
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mSearchCode2 = Value
        End Set
    End Property


    Public Property SearchCode3() As cActivitySearchCode
        Get
            SearchCode3 = mSearchCode3
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mSearchCode3 = Value
        End Set
    End Property


    ''' <summary>
    ''' Saved and loaded with the record even though the parameterised constructor never sets it.
    ''' </summary>
    Public Property SearchIgnoreCase() As Boolean
        Get
            SearchIgnoreCase = mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property


    Public Property SearchMethod() As DalreliaSearch.eSearchMethod
        Get
            SearchMethod = mSearchMethod
        End Get
        Set(ByVal Value As DalreliaSearch.eSearchMethod)
            mSearchMethod = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the ID followed by a type tag. For example, ID 12 gives "12-ActCode"; each criteria
    ''' class uses its own tag.
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = mID.ToString & "-ActCode"
    End Function


    ''' <summary>
    ''' Declared as String, so the getter converts the enum to its numeric value as text, not to the
    ''' member name.
    ''' </summary>
    Public ReadOnly Property SearchType() As String
        Get
            SearchType = mSearchType
        End Get
    End Property

    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property
    ''' <summary>
    ''' Writes the record in the exact order Load reads it. If a nested code's Save returns False,
    ''' this returns False at once with no message, and the bytes already written stay in the
    ''' stream. Any exception shows a message box and also returns False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            With pBF
                ' Leading record marker. Load rejects the record unless it reads back 87 as an
                ' Int32, so it must be written as an Integer and match Load.
                .Write(CInt(eRecordType.recSearchActCodeCriteria))
                .Write(mID)
                ' Written as its underlying integer, matching the ReadInt32 in Load.
                .Write(mSearchType)
                ' A present code writes its own nested record through its Save. Load recognises
                ' that record by peeking at its first character.
                If Not mSearchCode1 Is Nothing Then
                    If mSearchCode1.Save(pBF) = False Then
                        Save = False
                        Exit Function
                    End If
                Else
                    ' An Int32 zero marks an empty slot. Load consumes it with ReadInt32, so it
                    ' must stay a four-byte Integer and not become a smaller type.
                    .Write(0)
                End If
                If Not mSearchCode2 Is Nothing Then
                    If mSearchCode2.Save(pBF) = False Then
                        Save = False
                        Exit Function
                    End If
                Else
                    .Write(0)
                End If
                If Not mSearchCode3 Is Nothing Then
                    If mSearchCode3.Save(pBF) = False Then
                        Save = False
                        Exit Function
                    End If
                Else
                    .Write(0)
                End If
                ' Fixed-order trailer: Boolean, Int32, Boolean, Int32, taking one byte per Boolean
                ' and four per Integer-valued field. Any reorder here needs the same reorder in
                ' Load.
                .Write(mSearchIgnoreCase)
                .Write(mSearchMethod)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                ' Closing marker that Load checks to confirm it stayed in step through the whole
                ' record.
                .Write(CInt(eEndRecordType.recSearchActCodeCriteria))
            End With

            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Search Activity Code Criteria:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds the criteria from a record written by Save. It returns False without throwing when
    ''' the leading marker is wrong, a slot starts with neither a nested code nor the zero
    ''' placeholder, a nested Load fails, the end marker differs, or the reader throws. Only the
    ''' end-marker mismatch shows a message box.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lRecordType As Integer
        Dim lEndRecord As Integer
        Dim lType As Integer

        With pBF
            Try

                lRecordType = .ReadInt32
                ' A wrong marker is reported only to the log, and only when DebugLevel1 is above
                ' 2. The four marker bytes have already been consumed by then.
                If lRecordType = eRecordType.recSearchActCodeCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    ' PeekChar looks at the next character without advancing, so the nested code's
                    ' Load still sees its own first byte. A "D" means a saved code follows and a
                    ' zero means the Int32 placeholder. End of stream (-1) or any other value
                    ' fails the load.
                    lType = .PeekChar
                    If lType = Asc("D") Then
                        ' A new object is created only for a present slot. On an object built with
                        ' the empty constructor, a zero slot leaves the field Nothing.
                        mSearchCode1 = New cActivitySearchCode
                        If mSearchCode1.Load(pProject, pBF) = False Then Load = False : Exit Function
                    ElseIf lType = 0 Then
                        ' Reads all four bytes of the zero placeholder so that the next peek lands
                        ' on the following slot.
                        lType = .ReadInt32
                    Else
                        Load = False
                        Exit Function
                    End If
                    lType = .PeekChar
                    If lType = Asc("D") Then
                        mSearchCode2 = New cActivitySearchCode
                        If mSearchCode2.Load(pProject, pBF) = False Then Load = False : Exit Function
                    ElseIf lType = 0 Then
                        lType = .ReadInt32
                    Else
                        Load = False
                        Exit Function
                    End If
                    lType = .PeekChar
                    If lType = Asc("D") Then
                        mSearchCode3 = New cActivitySearchCode
                        If mSearchCode3.Load(pProject, pBF) = False Then Load = False : Exit Function
                    ElseIf lType = 0 Then
                        lType = .ReadInt32
                    Else
                        Load = False
                        Exit Function
                    End If

                    ' These reads must match Save's trailer order exactly, or every value after
                    ' the mismatch is misread.
                    mSearchIgnoreCase = .ReadBoolean
                    mSearchMethod = .ReadInt32
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32

                    ' Compared against the end-record marker for this class. A value read from a
                    ' shifted position will almost never match it.
                    lEndRecord = .ReadInt32
                    If lEndRecord = eEndRecordType.recSearchActCodeCriteria Then
                        Load = True
                    Else
                        MsgBox("Error Reading Search Activity Code Criteria Record")
                        Load = False
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Code Criteria - Invalid Record")
                    Load = False
                End If
            Catch ex As Exception
                ' Any read error, such as reaching the end of the stream partway through, is
                ' logged only at a high debug level and becomes a False result.
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Code Criteria Error - " & ex.Message)
                Load = False
            End Try
        End With

    End Function
End Class

''' <summary>
''' Criteria that match activities whose ID contains one text fragment, with optional
''' case-insensitive matching.
''' </summary>
Public Class cSearchActIdCriteria
    Private mID As Integer
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ActivityID
    Private mSearchActivityIdContaining As String
    Private mSearchIgnoreCase As Boolean
    Private mOutputSelectActivities As Boolean
    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    Public Sub New()
        'Empty NEW    
    End Sub


    ''' <summary>
    ''' Takes every setting except the ID, which stays 0 until it is set through its property.
    ''' </summary>
    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchActivityIdContaining As String, ByVal pSearchActivityIdIgnoreCase As Boolean, ByVal pOutputSelectActivities As Boolean)
        If pSearchSourceAll = True Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If
        mSearchActivityIdContaining = pSearchActivityIdContaining
        mSearchIgnoreCase = pSearchActivityIdIgnoreCase
        mOutputSelectActivities = pOutputSelectActivities

    End Sub

    Public Property SourceActivitiesToSearch() As DalreliaSearch.eSearchSource
        Get
            SourceActivitiesToSearch = mSourceActivitiesToSearch
        End Get
        Set(ByVal Value As DalreliaSearch.eSearchSource)
            mSourceActivitiesToSearch = Value
        End Set
    End Property


    ''' <summary>
    ''' For example, ID 3 gives "3-ActID".
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = mID.ToString & "-ActID"
    End Function

    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            SearchType = mSearchType
        End Get
    End Property


    Public Property SearchActivityIdContaining() As String
        Get
            SearchActivityIdContaining = mSearchActivityIdContaining
        End Get
        Set(ByVal Value As String)
            mSearchActivityIdContaining = Value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property

    Public Property SearchIgnoreCase() As Boolean
        Get
            SearchIgnoreCase = mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property


    Public Property OutputSelectActivities() As Boolean
        Get
            OutputSelectActivities = mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property


    ''' <summary>
    ''' Writes the marker, ID, search type, the fragment through SaveString, two Booleans, the
    ''' source as an Int32 and the end marker. Load reads the same sequence. An exception shows a
    ''' message box and returns False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            With pBF
                .Write(CInt(eRecordType.recSearchActIDCriteria))
                .Write(mID)
                .Write(mSearchType)
                ' SaveString and LoadString are used as a pair. Whatever form SaveString gives a
                ' Nothing or empty fragment is what Load gets back.
                SaveString(pBF, mSearchActivityIdContaining)
                .Write(mSearchIgnoreCase)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchActIDCriteria))
            End With

            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Search Activity ID Criteria:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' Returns True only when the leading marker matches, every field reads without error and the
    ''' end marker matches.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lRecordType As Integer
        Dim lEndRecord As Integer
        With pBF
            Try

                lRecordType = .ReadInt32
                If lRecordType = eRecordType.recSearchActIDCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    ' Must follow the search type and come before the two Booleans, mirroring
                    ' Save.
                    mSearchActivityIdContaining = LoadString(pBF)
                    mSearchIgnoreCase = .ReadBoolean
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32

                    lEndRecord = .ReadInt32
                    ' A mismatch means the layout read differs from what was written. It is the
                    ' only failure here that shows a message box.
                    If lEndRecord = eEndRecordType.recSearchActIDCriteria Then
                        Load = True
                    Else
                        MsgBox("Error Reading Search Activity ID Criteria Record")
                        Load = False
                    End If
                Else
                    ' Logged only when DebugLevel1 is above 2. Otherwise the False result is the
                    ' only sign of the failure.
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity ID Criteria - Invalid Record")
                    Load = False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity ID Criteria Error - " & ex.Message)
                Load = False
            End Try
        End With

    End Function
End Class

''' <summary>
''' Criteria that match activity names against up to three text terms. SearchMethodAND chooses how
''' the terms are combined.
''' </summary>
Public Class cSearchActNameCriteria
    Private mID As Integer
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ActivityName
    Private mSearchName1 As String
    Private mSearchName2 As String
    Private mSearchName3 As String
    Private mSearchIgnoreCase As Boolean
    ''' <summary>
    ''' A Boolean rather than the eSearchMethod enum used by the code criteria, so BinaryWriter
    ''' saves it as a single byte.
    ''' </summary>
    Private mSearchMethodAND As Boolean
    Private mOutputSelectActivities As Boolean
    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    Public Sub New()
        'Empty NEW
    End Sub

    ''' <summary>
    ''' Unlike the code criteria, this constructor takes the ignore-case flag. Only the ID is left
    ''' to be set through its property.
    ''' </summary>
    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchName1 As String, ByVal pSearchName2 As String, ByVal pSearchName3 As String, ByVal pSearchIgnoreCase As Boolean, ByVal pSearchMethodAND As Boolean, ByVal pOutputSelectActivities As Boolean)
        If pSearchSourceAll = True Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If

        mSearchName1 = pSearchName1
        mSearchName2 = pSearchName2
        mSearchName3 = pSearchName3
        mSearchIgnoreCase = pSearchIgnoreCase
        mSearchMethodAND = pSearchMethodAND
        mOutputSelectActivities = pOutputSelectActivities
    End Sub


    Public Property SourceActivitiesToSearch() As DalreliaSearch.eSearchSource
        Get
            SourceActivitiesToSearch = mSourceActivitiesToSearch
        End Get
        Set(ByVal Value As DalreliaSearch.eSearchSource)
            mSourceActivitiesToSearch = Value
        End Set
    End Property


    Public Property OutputSelectActivities() As Boolean
        Get
            OutputSelectActivities = mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property


    Public Property SearchName1() As String
        Get
            SearchName1 = mSearchName1
        End Get
        Set(ByVal Value As String)
            mSearchName1 = Value
        End Set
    End Property


    Public Property SearchName2() As String
        Get
            SearchName2 = mSearchName2
        End Get
        Set(ByVal Value As String)
            mSearchName2 = Value
        End Set
    End Property


    Public Property SearchName3() As String
        Get
            SearchName3 = mSearchName3
        End Get
        Set(ByVal Value As String)
            mSearchName3 = Value
        End Set
    End Property


    Public Property SearchIgnoreCase() As Boolean
        Get
            SearchIgnoreCase = mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property

    Public Property SearchMethodAND() As Boolean
        Get
            SearchMethodAND = mSearchMethodAND
        End Get
        Set(ByVal Value As Boolean)
            mSearchMethodAND = Value
        End Set
    End Property

    ''' <summary>
    ''' For example, ID 7 gives "7-ActName".
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = mID.ToString & "-ActName"
    End Function


    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            SearchType = mSearchType
        End Get
    End Property

    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property
    ''' <summary>
    ''' The three names are written back to back through SaveString, followed by ignore-case, the
    ''' AND flag, the output flag and the source. Load reads them in this order, so the three
    ''' Booleans cannot be reordered without changing Load.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            With pBF
                .Write(CInt(eRecordType.recSearchActNameCriteria))
                .Write(mID)
                .Write(mSearchType)
                SaveString(pBF, mSearchName1)
                SaveString(pBF, mSearchName2)
                SaveString(pBF, mSearchName3)
                .Write(mSearchIgnoreCase)
                .Write(mSearchMethodAND)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchActNameCriteria))
            End With

            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Search Activity Name Criteria:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' Mirrors Save field for field. Every failure returns False, and only an end-marker mismatch
    ''' raises a message box.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lRecordType As Integer
        Dim lEndRecord As Integer

        With pBF
            Try

                lRecordType = .ReadInt32
                If lRecordType = eRecordType.recSearchActNameCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    ' The names come back in slot order 1, 2, 3. Each LoadString must consume
                    ' exactly what its SaveString wrote, or every later field shifts.
                    mSearchName1 = LoadString(pBF)
                    mSearchName2 = LoadString(pBF)
                    mSearchName3 = LoadString(pBF)
                    mSearchIgnoreCase = .ReadBoolean
                    mSearchMethodAND = .ReadBoolean
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32

                    lEndRecord = .ReadInt32
                    ' Confirms the reader ended on this record's closing marker after the
                    ' variable-length strings.
                    If lEndRecord = eEndRecordType.recSearchActNameCriteria Then
                        Load = True
                    Else
                        MsgBox("Error Reading Search Activity Name Criteria Record")
                        Load = False
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Name Criteria - Invalid Record")
                    Load = False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Name Criteria Error - " & ex.Message)
                Load = False
            End Try
        End With

    End Function
End Class

''' <summary>
''' Criteria that select activities by number, all held as text: a fragment the number must contain,
''' plus start and end values.
''' </summary>
Public Class cSearchActNumberCriteria
    Private mID As Integer
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ActivityNumber
    Private mSearchNumberContaining As String
    ''' <summary>
    ''' Start and end are kept as strings, so no numeric parsing or range check happens in this
    ''' class. They are saved and loaded as text.
    ''' </summary>
    Private mSearchStartNumber As String
    Private mSearchEndNumber As String
    Private mOutputSelectActivities As Boolean

    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    Public Sub New()
        'Empty NEW
    End Sub

    ''' <summary>
    ''' This kind has no ignore-case option. The ID stays 0 until it is set.
    ''' </summary>
    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchNumberContaining As String, ByVal pSearchStartNumber As String, ByVal pSearchEndNumber As String, ByVal pOutputSelectActivities As Boolean)

        If pSearchSourceAll = True Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If
        mSearchNumberContaining = pSearchNumberContaining
        mSearchStartNumber = pSearchStartNumber
        mSearchEndNumber = pSearchEndNumber
        mOutputSelectActivities = pOutputSelectActivities

    End Sub

    Public Property SourceActivitiesToSearch() As DalreliaSearch.eSearchSource
        Get
            SourceActivitiesToSearch = mSourceActivitiesToSearch
        End Get
        Set(ByVal Value As DalreliaSearch.eSearchSource)
            mSourceActivitiesToSearch = Value
        End Set
    End Property


    Public Property OutputSelectActivities() As Boolean
        Get
            OutputSelectActivities = mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property

    Public Property SearchNumberContaining() As String
        Get
            SearchNumberContaining = mSearchNumberContaining
        End Get
        Set(ByVal Value As String)
            mSearchNumberContaining = Value
        End Set
    End Property


    Public Property SearchStartNumber() As String
        Get
            SearchStartNumber = mSearchStartNumber
        End Get
        Set(ByVal Value As String)
            mSearchStartNumber = Value
        End Set
    End Property


    Public Property SearchEndNumber() As String
        Get
            SearchEndNumber = mSearchEndNumber
        End Get
        Set(ByVal Value As String)
            mSearchEndNumber = Value
        End Set
    End Property


    Public Overrides Function ToString() As String
        ' For example, ID 2 gives "2-ActNum".
        ToString = mID.ToString & "-ActNum"
    End Function
    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property

    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            SearchType = mSearchType
        End Get
    End Property
    ''' <summary>
    ''' There is no ignore-case field, so after the three strings the layout is just one Boolean and
    ''' one Int32 before the end marker.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            With pBF
                .Write(CInt(eRecordType.recSearchActNumberCriteria))
                .Write(mID)
                .Write(mSearchType)
                SaveString(pBF, mSearchNumberContaining)
                SaveString(pBF, mSearchStartNumber)
                SaveString(pBF, mSearchEndNumber)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchActNumberCriteria))
            End With

            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Search Activity Number Criteria:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' Reads the three strings in Save's order, then the output flag and the source.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lRecordType As Integer
        Dim lEndRecord As Integer

        With pBF
            Try

                lRecordType = .ReadInt32
                If lRecordType = eRecordType.recSearchActNumberCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    ' The order is containing, start, end. Swapping these would silently exchange
                    ' the values without any marker failing.
                    mSearchNumberContaining = LoadString(pBF)
                    mSearchStartNumber = LoadString(pBF)
                    mSearchEndNumber = LoadString(pBF)
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32

                    lEndRecord = .ReadInt32
                    ' Reached only if the three strings and two fixed fields all read cleanly.
                    If lEndRecord = eEndRecordType.recSearchActNumberCriteria Then
                        Load = True
                    Else
                        MsgBox("Error Reading Search Activity Number Criteria Record")
                        Load = False
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Number Criteria - Invalid Record")
                    Load = False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Number Criteria Error - " & ex.Message)
                Load = False
            End Try
        End With

    End Function
End Class

''' <summary>
''' Criteria that match band names against up to three terms. Its fields, constructor and record
''' layout match the activity name criteria; only the search type and the record markers differ.
''' </summary>
Public Class cSearchBandNameCriteria
    Private mID As Integer
    ''' <summary>
    ''' Starts as BandName. Load overwrites it with the stored value.
    ''' </summary>
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.BandName
    Private mSearchName1 As String
    Private mSearchName2 As String
    Private mSearchName3 As String
    Private mSearchIgnoreCase As Boolean
    Private mSearchMethodAND As Boolean
    Private mOutputSelectActivities As Boolean
    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    Public Sub New()
        'Empty NEW
    End Sub

    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchName1 As String, ByVal pSearchName2 As String, ByVal pSearchName3 As String, ByVal pSearchIgnoreCase As Boolean, ByVal pSearchMethodAND As Boolean, ByVal pOutputSelectActivities As Boolean)
        If pSearchSourceAll = True Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If

        mSearchName1 = pSearchName1
        mSearchName2 = pSearchName2
        mSearchName3 = pSearchName3
        mSearchIgnoreCase = pSearchIgnoreCase
        mSearchMethodAND = pSearchMethodAND
        mOutputSelectActivities = pOutputSelectActivities
    End Sub

    Public Property SourceActivitiesToSearch() As DalreliaSearch.eSearchSource
        Get
            SourceActivitiesToSearch = mSourceActivitiesToSearch
        End Get
        Set(ByVal Value As DalreliaSearch.eSearchSource)
            mSourceActivitiesToSearch = Value
        End Set
    End Property


    Public Property OutputSelectActivities() As Boolean
        Get
            OutputSelectActivities = mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property

    Public Property SearchName1() As String
        Get
            SearchName1 = mSearchName1
        End Get
        Set(ByVal Value As String)
            mSearchName1 = Value
        End Set
    End Property


    Public Property SearchName2() As String
        Get
            SearchName2 = mSearchName2
        End Get
        Set(ByVal Value As String)
            mSearchName2 = Value
        End Set
    End Property


    Public Property SearchName3() As String
        Get
            SearchName3 = mSearchName3
        End Get
        Set(ByVal Value As String)
            mSearchName3 = Value
        End Set
    End Property


    Public Property SearchIgnoreCase() As Boolean
        Get
            SearchIgnoreCase = mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property

    Public Property SearchMethodAND() As Boolean
        Get
            SearchMethodAND = mSearchMethodAND
        End Get
        Set(ByVal Value As Boolean)
            mSearchMethodAND = Value
        End Set
    End Property
    Public Overrides Function ToString() As String
        ' For example, ID 4 gives "4-BandName".
        ToString = mID.ToString & "-BandName"
    End Function


    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            SearchType = mSearchType
        End Get
    End Property

    Public Property ID() As Integer
        Get
            ID = mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same field order as the name criteria's Save, but wrapped in the band-name markers.
    ''' The other class's Load therefore rejects this record at its first Int32.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try

            With pBF
                .Write(CInt(eRecordType.recSearchBandNameCriteria))
                .Write(mID)
                .Write(mSearchType)
                SaveString(pBF, mSearchName1)
                SaveString(pBF, mSearchName2)
                SaveString(pBF, mSearchName3)
                .Write(mSearchIgnoreCase)
                .Write(mSearchMethodAND)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchBandNameCriteria))
            End With

            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Search Band Name Criteria:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' The leading marker check is what stops this Load from accepting a name criteria record,
    ''' whose body has an identical layout.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lRecordType As Integer
        Dim lEndRecord As Integer

        With pBF
            Try

                lRecordType = .ReadInt32
                If lRecordType = eRecordType.recSearchBandNameCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    mSearchName1 = LoadString(pBF)
                    mSearchName2 = LoadString(pBF)
                    mSearchName3 = LoadString(pBF)
                    mSearchIgnoreCase = .ReadBoolean
                    mSearchMethodAND = .ReadBoolean
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32

                    lEndRecord = .ReadInt32
                    ' Confirms the record closed with the band-name end marker after the three
                    ' strings and four fixed fields.
                    If lEndRecord = eEndRecordType.recSearchBandNameCriteria Then
                        Load = True
                    Else
                        MsgBox("Error Reading Search Band Name Criteria Record")
                        Load = False
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Band Name Criteria - Invalid Record")
                    Load = False
                End If
            Catch ex As Exception
                ' Exceptions, including running out of stream, are logged only above debug level 2
                ' and then reported as False.
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Band Name Criteria Error - " & ex.Message)
                Load = False
            End Try
        End With

    End Function
End Class
