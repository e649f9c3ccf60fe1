' Two search-criteria classes, one for resource names and one for WBS names, each holding up to
' three name patterns, case and AND flags, an output-selection flag and the scope of activities to
' search. Each class persists itself as one binary record through Save and Load. Save writes a
' start marker from eRecordType, the fields in a fixed order, then an end marker from
' eEndRecordType. Load reads the same order and checks both markers, so any field added to one
' method must be added to the other at the same position.
#Region "Imports"

Imports System.IO

#End Region
#Region "Search Criteria Classes"

''' <summary>
''' Criteria for a resource-name search; the saved record is tagged with
''' recSearchResourceNameCriteria start and end markers.
''' </summary>
Public Class cSearchResourceNameCriteria
    Private mID As Integer
    ''' <summary>
    ''' Defaults to ResourceName, but Load overwrites it with whatever value was stored in the
    ''' record.
    ''' </summary>
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ResourceName
    Private mSearchName1 As String
    Private mSearchName2 As String
    Private mSearchName3 As String
    Private mSearchIgnoreCase As Boolean
    Private mSearchMethodAND As Boolean
    Private mOutputSelectActivities As Boolean

    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    ''' <summary>
    ''' Leaves the names Nothing, the flags False and the scope at the enum's default value until
    ''' the properties are set or Load fills them.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchName1 As String, ByVal pSearchName2 As String, _
                   ByVal pSearchName3 As String, ByVal pSearchIgnoreCase As Boolean, ByVal pSearchMethodAND As Boolean, _
                   ByVal pOutputSelectActivities As Boolean)
        ' The Boolean picks one of two scopes: True means every project activity, False means only
        ' the current selection.
        If pSearchSourceAll Then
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
            Return mSourceActivitiesToSearch
        End Get
        Set(ByVal value As DalreliaSearch.eSearchSource)
            mSourceActivitiesToSearch = value
        End Set
    End Property

    Public Property OutputSelectActivities() As Boolean
        Get
            Return mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property

    Public Property SearchName1() As String
        Get
            Return mSearchName1
        End Get
        Set(ByVal value As String)
            mSearchName1 = value
        End Set
    End Property

    Public Property SearchName2() As String
        Get
            Return mSearchName2
        End Get
        Set(ByVal value As String)
            mSearchName2 = value
        End Set
    End Property

    Public Property SearchName3() As String
        Get
            Return mSearchName3
        End Get
        Set(ByVal value As String)
            mSearchName3 = value
        End Set
    End Property

    Public Property SearchIgnoreCase() As Boolean
        Get
            Return mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property

    Public Property SearchMethodAND() As Boolean
        Get
            Return mSearchMethodAND
        End Get
        Set(ByVal value As Boolean)
            mSearchMethodAND = value
        End Set
    End Property

    ''' <summary>
    ''' Combines the numeric ID with a type suffix, so ID 7 gives "7-ResName".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mID.ToString & "-ResName"
    End Function

    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            Return mSearchType
        End Get
    End Property

    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only if every write succeeds; any exception is shown in a critical message box
    ''' and gives False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                ' The marker is cast to Integer so it takes four bytes, matching the ReadInt32
                ' that Load uses to check it.
                .Write(CInt(eRecordType.recSearchResourceNameCriteria))
                .Write(mID)
                ' Load reads this back with ReadInt32, so its written width must stay four bytes.
                .Write(mSearchType)
                ' SaveString and LoadString handle the string encoding, including names that were
                ' never set.
                SaveString(pBF, mSearchName1)
                SaveString(pBF, mSearchName2)
                SaveString(pBF, mSearchName3)
                ' Each Boolean takes one byte, in the same order as the ReadBoolean calls in Load.
                .Write(mSearchIgnoreCase)
                .Write(mSearchMethodAND)
                .Write(mOutputSelectActivities)
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchResourceNameCriteria))
            End With
            Return True

        Catch ex As Exception
            MsgBox("Error Saving Search Resource Name Criteria:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The stream must be positioned at the start of this record; a False result means the record
    ''' was wrong or incomplete.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lFlag As Integer
        With pBF
            Try
                lFlag = .ReadInt32
                ' The four marker bytes are consumed even when they do not match, so on failure
                ' the reader has already advanced past them.
                If lFlag = eRecordType.recSearchResourceNameCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    mSearchName1 = LoadString(pBF)
                    mSearchName2 = LoadString(pBF)
                    mSearchName3 = LoadString(pBF)
                    mSearchIgnoreCase = .ReadBoolean
                    mSearchMethodAND = .ReadBoolean
                    mOutputSelectActivities = .ReadBoolean
                    ' The stored integer is assigned to the scope enum without any range check.
                    mSourceActivitiesToSearch = .ReadInt32
                    lFlag = .ReadInt32
                    ' The end marker shows that Save and Load agree on field count and widths; a
                    ' shifted layout would read some other value here.
                    If lFlag = eEndRecordType.recSearchResourceNameCriteria Then
                        Return True
                    Else
                        MsgBox("Error Reading Search Resource Name Criteria Record")
                        Return False
                    End If
                Else
                    ' A wrong start marker is only logged when DebugLevel1 is above 2, otherwise
                    ' it fails silently.
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load Search Resource Name Criteria - Invalid Record")
                    End If
                    Return False
                End If

            Catch ex As Exception
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Search Resource Name Criteria Error - " & ex.Message)
                End If
                Return False
            End Try
        End With
    End Function
End Class

''' <summary>
''' Criteria for a WBS-name search, with the same layout as the resource-name record but tagged with
''' recSearchWBSCriteria markers.
''' </summary>
Public Class cSearchWbsNameCriteria

    Private mID As Integer
    ''' <summary>
    ''' Defaults to WBS until Load replaces it with the stored value.
    ''' </summary>
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.WBS
    Private mWBSName1 As String
    Private mWBSName2 As String
    Private mWBSName3 As String
    Private mSearchIgnoreCase As Boolean
    Private mSearchMethodAND As Boolean
    Private mOutputSelectActivities As Boolean

    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource
    Public Sub New()

    End Sub

    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pWBSName1 As String, ByVal pWBSName2 As String, _
                   ByVal pWBSName3 As String, ByVal pSearchIgnoreCase As Boolean, ByVal pSearchMethodAND As Boolean, _
                   ByVal pOutputSelectActivities As Boolean)
        ' True selects all project activities and False the current selection, as in the
        ' resource-name criteria.
        If pSearchSourceAll Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If
        mWBSName1 = pWBSName1
        mWBSName2 = pWBSName2
        mWBSName3 = pWBSName3
        mSearchIgnoreCase = pSearchIgnoreCase
        mSearchMethodAND = pSearchMethodAND
        mOutputSelectActivities = pOutputSelectActivities
    End Sub

    ''' <summary>
    ''' Exposed as Integer rather than the enum, so the setter accepts any integer and converts it
    ''' to the scope without checking it.
    ''' </summary>
    Public Property SourceActivitiesToSearch() As Integer
        Get
            Return mSourceActivitiesToSearch
        End Get
        Set(ByVal value As Integer)
            mSourceActivitiesToSearch = value
        End Set
    End Property

    Public Property OutputSelectActivities() As Boolean
        Get
            Return mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property

    Public Property WBSName1() As String
        Get
            Return mWBSName1
        End Get
        Set(ByVal value As String)
            mWBSName1 = value
        End Set
    End Property

    Public Property WBSName2() As String
        Get
            Return mWBSName2
        End Get
        Set(ByVal value As String)
            mWBSName2 = value
        End Set
    End Property

    Public Property WBSName3() As String
        Get
            Return mWBSName3
        End Get
        Set(ByVal value As String)
            mWBSName3 = value
        End Set
    End Property

    Public Property SearchIgnoreCase() As Boolean
        Get
            Return mSearchIgnoreCase
        End Get
        Set(ByVal value As Boolean)
            mSearchIgnoreCase = value
        End Set
    End Property

    Public Property SearchMethodAND() As Boolean
        Get
            Return mSearchMethodAND
        End Get
        Set(ByVal value As Boolean)
            mSearchMethodAND = value
        End Set
    End Property

    ''' <summary>
    ''' With ID 12 this returns "12-WBS".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mID.ToString & "-WBS"
    End Function

    Public ReadOnly Property SearchType() As DalreliaSearch.eSearchType
        Get
            Return mSearchType
        End Get
    End Property

    ''' <summary>
    ''' Stored as an Integer but exposed as a String; the setter converts through CInt, so a
    ''' non-numeric value such as "abc" throws InvalidCastException.
    ''' </summary>
    Public Property ID() As String
        Get
            Return mID.ToString
        End Get
        Set(ByVal value As String)
            mID = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Writes the same field sequence as the resource-name Save; only the names and the record
    ''' markers differ.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                ' The start marker is written as a four-byte Integer, while Load reads it into a
                ' Byte variable.
                .Write(CInt(eRecordType.recSearchWBSCriteria))
                .Write(mID)
                .Write(mSearchType)
                SaveString(pBF, mWBSName1)
                SaveString(pBF, mWBSName2)
                SaveString(pBF, mWBSName3)
                .Write(mSearchIgnoreCase)
                .Write(mSearchMethodAND)
                .Write(mOutputSelectActivities)
                ' The scope enum is written here and read back with ReadInt32 in Load.
                .Write(mSourceActivitiesToSearch)
                .Write(CInt(eEndRecordType.recSearchWBSCriteria))
            End With
            Return True

        Catch ex As Exception
            MsgBox("Error Saving Search WBS Criteria:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Expects the reader to be at the start of a WBS criteria record; it returns False on a wrong
    ''' marker or on any read exception.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        ' The Int32 read is narrowed into this Byte. A marker outside 0 to 255 raises an overflow,
        ' which the Catch below turns into False.
        Dim lFlag As Byte
        Dim lEndFlag As Integer
        With pBF
            Try
                ' Consumes four bytes whether or not the marker matches, so a failed Load leaves
                ' the stream past this point.
                lFlag = .ReadInt32
                If lFlag = eRecordType.recSearchWBSCriteria Then
                    mID = .ReadInt32
                    mSearchType = .ReadInt32
                    mWBSName1 = LoadString(pBF)
                    mWBSName2 = LoadString(pBF)
                    mWBSName3 = LoadString(pBF)
                    mSearchIgnoreCase = .ReadBoolean
                    mSearchMethodAND = .ReadBoolean
                    mOutputSelectActivities = .ReadBoolean
                    mSourceActivitiesToSearch = .ReadInt32
                    ' Kept as an Integer so the full end-marker value is compared.
                    lEndFlag = .ReadInt32
                    ' A mismatch here means the fields were read with a different layout from the
                    ' one Save wrote, and the user sees a message box.
                    If lEndFlag = eEndRecordType.recSearchWBSCriteria Then
                        Return True
                    Else
                        MsgBox("Error Reading Search WBS Criteria Record")
                        Return False
                    End If
                Else
                    ' An unexpected start marker is logged only when DebugLevel1 exceeds 2.
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load Search WBS Criteria - Invalid Record")
                    End If
                    Return False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Search WBS Criteria Error - " & ex.Message)
                End If
                Return False
            End Try
        End With
    End Function
End Class
#End Region
