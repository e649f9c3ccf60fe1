' Holds page header/footer settings and a collection of print zones, and writes and reads both as
' binary records framed by a leading type byte and, from file build 126 onward, a trailing Int32
' end marker. cHeaderFooter keeps three text/font pairs (left, center, right) plus a band height
' that HeightReset derives from the fonts. colPrintZones stores cPrintZone objects in a SortedList
' keyed by zone ID, so every iteration, index lookup and First/Last/Next/Prev navigation follows
' ascending ID order. Loading fills zones through Add, and ResetCollectionsAfterLoad then hands
' each zone the project's rebuilt collections, raises the shared ID counter and sets brushes.
Imports System.Runtime.Serialization

<Serializable()> Public Class cHeaderFooter
    Private mLeftText As String = ""
    Private mLeftFont As Font

    Private mCenterText As String = ""
    Private mCenterFont As Font

    Private mRightText As String = ""
    Private mRightFont As Font
    ''' <summary>
    ''' Zero means the band takes no space; HeightReset recomputes it from the current texts and
    ''' fonts.
    ''' </summary>
    Private mHeight As Single = 0

    ''' <summary>
    ''' Each side gets its own 8-point generic sans-serif font, so a fresh instance has usable fonts
    ''' even before Load replaces them.
    ''' </summary>
    Public Sub New()
        mLeftFont = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
        mCenterFont = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
        mRightFont = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Record layout is type byte, Boolean True, three (string, font) pairs in left-center-right
    ''' order, Single height, then Int32 end marker; Load must read in exactly this order. On an
    ''' exception a message box is shown and False returned, and any bytes already written stay in
    ''' the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recHeaderFooter))
                ' Load skips the text, font and height fields when this flag reads False, so a
                ' False-flag record would consist only of the type byte and, for newer builds, the
                ' end marker.
                .Write(True)

                SaveString(pBF, mLeftText)
                SaveFont(pBF, mLeftFont)

                SaveString(pBF, mCenterText)
                SaveFont(pBF, mCenterFont)

                SaveString(pBF, mRightText)
                SaveFont(pBF, mRightFont)

                .Write(mHeight)
                .Write(CInt(eEndRecordType.recHeaderFooter))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Header/Footer:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False without reading further when the first byte is not the header/footer type,
    ''' although that byte is already consumed. It also returns False on an end-marker mismatch or
    ''' on any exception; exceptions are logged only when DebugLevel1 is above 2.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Try
            With pBF
                Dim bType As Byte = .ReadByte

                If bType = eRecordType.recHeaderFooter Then
                    Dim bValue As Boolean = .ReadBoolean
                    If bValue Then
                        mLeftText = LoadString(pBF)
                        mLeftFont = LoadFont(pProject, pBF)

                        mCenterText = LoadString(pBF)
                        mCenterFont = LoadFont(pProject, pBF)

                        mRightText = LoadString(pBF)
                        mRightFont = LoadFont(pProject, pBF)

                        mHeight = .ReadSingle
                    End If
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Loaded HeaderFooter")
                    End If

                    ' Files from builds before 126 carry no end marker. For build 125, True is
                    ' returned right after the height. For build 126, one more Int32 is read and
                    ' must equal the header/footer end marker.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim iValue As Int32 = pBF.ReadInt32
                        If iValue = eEndRecordType.recHeaderFooter Then
                            Return True
                        Else
                            MsgBox("Error Reading Header/Footer Record")
                        End If

                        Return False
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load HeaderFooter - Invalid Record")
                    End If
                    Return False
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load cHeaderFooter - " & ex.Message)
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only references are copied, so the clone and the original share the same Font objects. The
    ''' three default fonts created by New are immediately replaced.
    ''' </summary>
    Public Function Clone() As cHeaderFooter
        Dim hf As New cHeaderFooter

        With hf
            .mLeftText = mLeftText
            .mLeftFont = mLeftFont

            .mCenterText = mCenterText
            .mCenterFont = mCenterFont

            .mRightText = mRightText
            .mRightFont = mRightFont

            .mHeight = mHeight
        End With

        Return hf
    End Function

    Public Property LeftText() As String
        Get
            Return mLeftText
        End Get
        Set(ByVal Value As String)
            mLeftText = Value
        End Set
    End Property
    Public Property CenterText() As String
        Get
            Return mCenterText
        End Get
        Set(ByVal Value As String)
            mCenterText = Value
        End Set
    End Property
    Public Property RightText() As String
        Get
            Return mRightText
        End Get
        Set(ByVal Value As String)
            mRightText = Value
        End Set
    End Property
    Public Property Height() As Single
        Get
            Return mHeight
        End Get
        Set(ByVal Value As Single)
            mHeight = Value
        End Set
    End Property
    Public Property LeftFont() As Font
        Get
            Return mLeftFont
        End Get
        Set(ByVal Value As Font)
            mLeftFont = Value
        End Set
    End Property
    Public Property CenterFont() As Font
        Get
            Return mCenterFont
        End Get
        Set(ByVal Value As Font)
            mCenterFont = Value
        End Set
    End Property
    Public Property RightFont() As Font
        Get
            Return mRightFont
        End Get
        Set(ByVal Value As Font)
            mRightFont = Value
        End Set
    End Property
    ''' <summary>
    ''' Sets the band height to the tallest line height of the three fonts on the given Graphics, or
    ''' 0 when all three texts are empty. One non-empty text still makes all three fonts count; for
    ''' example, heights 10, 12 and 11 give 12.
    ''' </summary>
    Public Sub HeightReset(ByVal pG As System.Drawing.Graphics)
        Dim lHeight As Single = 0
        Dim cHeight As Single = 0
        Dim rHeight As Single = 0
        Dim hHeight As Single = 0

        If mLeftText = "" And mCenterText = "" And mRightText = "" Then
            mHeight = 0
        Else
            lHeight = mLeftFont.GetHeight(pG)
            cHeight = mCenterFont.GetHeight(pG)
            rHeight = mRightFont.GetHeight(pG)

            If lHeight > cHeight Then
                hHeight = lHeight
            Else
                hHeight = cHeight
            End If
            If rHeight > hHeight Then
                hHeight = rHeight
            End If

            mHeight = hHeight

        End If

    End Sub

End Class


<Serializable()> Public Class colPrintZones
    ''' <summary>
    ''' Keys are zone IDs, so the Values view assigned on the next line is ordered by ID and
    ''' reflects later adds and removes. That view stays bound to this particular SortedList
    ''' instance.
    ''' </summary>
    Private Shadows mPrintZones As New SortedList(Of Long, cPrintZone)
    ' First View of the Collection
    Private Shadows mPrintZoneList As IList(Of cPrintZone) = mPrintZones.Values

    ''' <summary>
    ''' Not serialized; OnDeserializing restores it from CasProj instead.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject

    ''' <summary>
    ''' Each call to the project constructor increments this counter and takes the new value as its
    ''' ID. Collections loaded from files can carry higher IDs, which ResetCollectionsAfterLoad
    ''' folds back into the counter.
    ''' </summary>
    Public Shared sTotalPrintZoneCollections As Long
    Private mID As Long

    ''' <summary>
    ''' Runs before the serializer fills fields, so mProject is set even though it is excluded from
    ''' the stream.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim sMsg As String = "....>OnDeserializing colPrintZones"
            LogMessage(LogFileName, sMsg)
        End If

        mProject = CasProj
    End Sub
    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim sMsg As String = "....>OnDeserialized colPrintZones:" & mID.ToString
            LogMessage(LogFileName, sMsg)
        End If
    End Sub

    ''' <summary>
    ''' Each zone first receives the rebuilt rows, bands, tasks and properties, and brushes are set
    ''' only after that.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, _
                ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        For Each pz As cPrintZone In mPrintZoneList
            pz.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next
        ' The shared counter is raised to at least this collection's ID, so the next constructed
        ' collection continues from there.
        If mID > sTotalPrintZoneCollections Then sTotalPrintZoneCollections = mID

        SetBrushes()

    End Sub
    ''' <summary>
    ''' Layout is type byte, Int64 ID, Int32 count, each zone's own record, then Int32 end marker.
    ''' The literal 0 is an Integer, so the empty case also writes an Int32 count that Load's
    ''' ReadInt32 can match. If a zone's Save fails, False is returned at once and no end marker is
    ''' written.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            pBF.Write(CByte(eRecordType.recPrintZoneCollection))
            pBF.Write(mID)

            If mPrintZones.Count > 0 Then
                pBF.Write(mPrintZones.Count)
                For Each pz As cPrintZone In mPrintZoneList
                    If Not pz.Save(pBF) Then
                        Return False
                    End If
                Next
            Else
                pBF.Write(0)
            End If

            pBF.Write(CInt(eEndRecordType.recPrintZoneCollection))
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Print Zones:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike cHeaderFooter.Load, this has no Try, so reader exceptions reach the caller. Zones are
    ''' appended to whatever is already held and are not cleared first. Because each goes through
    ''' Add, a zone whose ID already exists replaces the old one, and the last zone loaded ends up
    ''' selected.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim bType As Byte = pBF.ReadByte

        If bType = eRecordType.recPrintZoneCollection Then
            mID = pBF.ReadInt64

            Dim iCnt As Integer = pBF.ReadInt32

            If iCnt > 0 Then
                For j As Integer = 1 To iCnt
                    Dim pz As New cPrintZone

                    If pz.Load(pProject, pBF) Then
                        Add(pz)
                    Else
                        Return False
                    End If
                Next
            End If

            ' The same build 126 rule as for header/footer records: older files end after the last
            ' zone.
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim iValue As Int32 = pBF.ReadInt32
                If iValue = eEndRecordType.recPrintZoneCollection Then
                    Return True
                Else
                    MsgBox("Error Reading Print Zone Collection Record")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load Print Zones - Invalid Record")
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Leaves mID at 0 and mProject unset until Load or deserialization fills them, and does not
    ''' touch the shared counter.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal pProject As cDalreliaProject)
        sTotalPrintZoneCollections += 1
        mID = sTotalPrintZoneCollections
        mProject = pProject
    End Sub
    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property
    ''' <summary>
    ''' Also deselects every zone while attaching it to the chart.
    ''' </summary>
    Public Sub SetChart(ByVal pChart As frmChart)
        For Each pz As cPrintZone In mPrintZoneList
            pz.SetChart(pChart)
            pz.Selected = False
        Next
    End Sub
    Public Sub SetDayRowScale()
        For Each pz As cPrintZone In mPrintZoneList
            pz.SetDayRowScale()
        Next
    End Sub
    Public Sub ReSetMinMaxRows()
        For Each pz As cPrintZone In mPrintZoneList
            pz.ReSetMinMaxRows()
        Next
    End Sub
    ''' <summary>
    ''' The same zone objects end up in both collections. Zones whose IDs already exist here replace
    ''' the existing ones, and the last added zone stays selected.
    ''' </summary>
    Public Sub AddCollection(ByVal pZones As colPrintZones)
        If pZones Is Nothing Then Exit Sub

        For Each pz As cPrintZone In pZones.PrintZoneList
            Add(pz)
        Next
    End Sub
    Public Sub ClearSelectedZones()
        For Each pz As cPrintZone In mPrintZoneList
            pz.Selected = False
        Next
    End Sub
    Public Sub SetBrushes()
        For Each pz As cPrintZone In mPrintZoneList
            pz.SetBrushes()
        Next
    End Sub
    Public Sub Display(ByVal pG As System.Drawing.Graphics, ByVal pChartStartDay As cCalendarDay, ByVal pChartStartRow As cChartRow)
        For Each pz As cPrintZone In mPrintZoneList
            pz.Display(pG, pChartStartDay, pChartStartRow)
        Next
    End Sub
    ' This precludes a Zone having the same ID as another zone
    Public Function Add(ByRef Value As cPrintZone) As Long
        ' SortedList.Add throws on a duplicate key, so any zone with the same ID is removed first
        ' and the new object takes its place.
        If mPrintZones.ContainsKey(Value.ID) Then Remove(Value)


        Dim pz As cPrintZone = Value
        Try
            ' All zones are deselected first, so after a successful Add only the added zone is
            ' selected. If the insert throws, 0 is returned instead of the ID.
            ClearSelectedZones()
            mPrintZones.Add(pz.ID, Value)
            pz.Selected = True
        Catch ex As Exception
            Debug.Print("colPrintZones:Add Zone:{0} Err:{1}", pz.ID, ex.Message)
            Return 0
        End Try
        Return pz.ID
    End Function

    ''' <summary>
    ''' Only the first containing zone in ID order is selected; any later zone containing the same
    ''' point is deselected. When no zone contains the point, all zones are deselected and Nothing
    ''' is returned.
    ''' </summary>
    Public Function SelectZoneContaining(ByVal pPt As Point) As cPrintZone
        Dim rPZ As cPrintZone = Nothing
        Dim bFound As Boolean = False
        For Each pz As cPrintZone In mPrintZoneList
            If Not bFound And pz.Contains(pPt) Then
                pz.Selected = True
                rPZ = pz
                bFound = True
            Else
                pz.Selected = False
            End If
        Next

        Return rPZ
    End Function
    Public Sub SnapZonesToDayRowSpans()
        For Each pz As cPrintZone In mPrintZoneList
            pz.SnapToDayRowSpans()
        Next
    End Sub
    Public Sub SnapZonesToDaySpans(ByVal pChartStartDay As cCalendarDay)
        For Each pz As cPrintZone In mPrintZoneList
            pz.SnapZoneToDaySpan(pChartStartDay)
        Next
    End Sub

    ''' <summary>
    ''' Whatever value is assigned, every zone's Moving and MovingCenter flags are cleared.
    ''' </summary>
    Public WriteOnly Property Moving() As Boolean
        Set(ByVal value As Boolean)
            For Each pz As cPrintZone In mPrintZoneList
                pz.MovingCenter = False
                pz.Moving = False
            Next
        End Set
    End Property
    Public Sub SnapZonesToRowSpans()
        For Each pz As cPrintZone In mPrintZoneList
            pz.SnapZoneToRowSpan()
        Next
    End Sub
    ''' <summary>
    ''' Makes the same per-zone SnapZoneToRowSpan call as SnapZonesToRowSpans.
    ''' </summary>
    Public Sub SetBoundariesAndSnapZonesToRowCenters()
        For Each pz As cPrintZone In mPrintZoneList
            With pz
                .SnapZoneToRowSpan()
            End With
        Next
    End Sub
    ' See if the Point based on X and Y is within this status within the Pixel to Chart Point Span
    Default Public ReadOnly Property Contains(ByVal pPt As Point) As Boolean
        Get
            ' Returns True at the first zone containing the point. Unlike SelectZoneContaining, it
            ' leaves selection unchanged.
            For Each pz As cPrintZone In mPrintZoneList
                If pz.Contains(pPt) Then
                    Return True
                End If
            Next

            Return False
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mPrintZones.Count
        End Get
    End Property

    ''' <summary>
    ''' SortedList.Remove does nothing for an absent key. A Nothing argument throws on Value.ID, and
    ''' that exception is caught and printed.
    ''' </summary>
    Public Sub Remove(ByVal Value As cPrintZone)
        Try
            mPrintZones.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colPrintZones:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The index counts in ascending ID order. An out-of-range index is printed and yields Nothing.
    ''' </summary>
    Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cPrintZone
        Get
            Try
                Return mPrintZoneList(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colPrintZones:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Direct lookup by zone ID; an unknown ID yields Nothing rather than an exception.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pKey As Long) As cPrintZone
        Get
            Dim pZone As cPrintZone = Nothing

            If mPrintZones.TryGetValue(pKey, pZone) Then
                Return pZone
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' IndexOfKey gives -1 for an ID not in the list, and -1 is also returned when the lookup
    ''' throws.
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pZone As cPrintZone) As Long
        Get
            Try
                Return mPrintZones.IndexOfKey(pZone.ID)
            Catch ex As Exception
                Debug.Print("colPrintZones:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Wraps around. With IDs 3, 7 and 9, the zone after 9 (index 2 = Count - 1) is FirstZone, ID
    ''' 3. A zone not in the collection gives index -1, so its next zone is index 0, also the first.
    ''' </summary>
    Public ReadOnly Property NextZone(ByVal pZone As cPrintZone) As cPrintZone
        Get
            If mPrintZones.Count = 0 Then
                Return Nothing
            Else
                Dim i As Long = ZeroIndexOfItem(pZone)
                If i < mPrintZones.Count - 1 Then
                    Return ItemWithZeroIndexOf(CInt(i + 1))
                Else
                    Return FirstZone
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Wraps the other way. With IDs 3, 7 and 9, the zone before 3 (index 0) is LastZone, ID 9. A
    ''' zone not in the collection gives -1, which is not above 0, so LastZone is returned too.
    ''' </summary>
    Public ReadOnly Property PrevZone(ByVal pZone As cPrintZone) As cPrintZone
        Get
            If mPrintZones.Count = 0 Then
                Return Nothing
            Else
                Dim i As Long = ZeroIndexOfItem(pZone)
                If i > 0 Then
                    Return ItemWithZeroIndexOf(CInt(i - 1))
                Else
                    Return LastZone
                End If
            End If
        End Get
    End Property

    Public ReadOnly Property FirstZone() As cPrintZone
        Get
            If mPrintZones.Count = 0 Then
                Return Nothing
            Else
                Return mPrintZoneList(0)
            End If
        End Get
    End Property

    Public ReadOnly Property LastZone() As cPrintZone
        Get
            If mPrintZones.Count = 0 Then
                Return Nothing
            Else
                Return mPrintZoneList(mPrintZones.Count - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' This is the live view, so callers see later changes. They must not add or remove zones while
    ''' iterating it, because the SortedList enumerator throws when the list changes.
    ''' </summary>
    Public ReadOnly Property PrintZoneList() As IList(Of cPrintZone)
        Get
            Return mPrintZoneList
        End Get
    End Property

    ''' <summary>
    ''' The list view must be reassigned with the new SortedList. Otherwise it would keep showing
    ''' the zones of the discarded list.
    ''' </summary>
    Public Sub DeleteZones()
        mPrintZones = New SortedList(Of Long, cPrintZone)
        mPrintZoneList = mPrintZones.Values
    End Sub

    ''' <summary>
    ''' Returns one more than the highest zone ID, for example 10 for IDs 3, 7 and 9, or 1 when the
    ''' collection is empty. Since the scan starts from 0, negative IDs never raise the result.
    ''' </summary>
    Public Function UniqueID() As Long
        Dim id As Long = 0

        For Each pz As cPrintZone In mPrintZoneList
            If pz.ID > id Then
                id = pz.ID
            End If
        Next

        Return id + 1
    End Function

End Class
