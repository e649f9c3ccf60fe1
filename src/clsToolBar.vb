''' <summary>
''' Records where each toolbar sits (panel, row, place within the row, location and visibility) and
''' puts toolbars back in those places. cToolBar holds one strip's settings and reads and writes
''' itself as a tagged record. colToolBars keeps these settings sorted by each toolbar's Key, writes
''' them as a counted sequence between its own record tag and end marker, and loads them back in the
''' same order. RestoreToolStripLayouts empties the container's top, left and right panels, then
''' joins each recorded strip back into its panel and row, with extra steps when running on Mono.
''' </summary>
<Serializable()> Public Class cToolBar

    Private mKey As String
    Private mName As String
    Private mPanel As DalreliaGeneral.eToolStripPanelLocation
    Private mPanelRow As Integer                ' The row that this toolstrip is in.
    Private mRowControlNumber As Integer        ' The order that this toolstrip is placed in the row
    Private mLocation As System.Drawing.Point
    Private mIsVisible As Boolean

#Region "Create Methods"
    ''' <summary>
    ''' Copies every field into a new instance; Location is a Point structure, so the copy does not
    ''' share it with this toolbar.
    ''' </summary>
    Public Function Clone() As cToolBar
        Clone = New cToolBar
        With Clone

            .mKey = mKey
            .mName = mName
            .mPanel = mPanel
            .mPanelRow = mPanelRow
            .mRowControlNumber = mRowControlNumber
            .mLocation = mLocation
            .mIsVisible = mIsVisible

        End With

    End Function
#End Region

#Region "Save and Load"
    ''' <summary>
    ''' Writes one toolbar record in this order: a record-type byte, the stored key and name
    ''' strings, panel, row, place in row, X and Y, visibility, then an end marker. Load must read
    ''' the fields back in exactly this order. Any write failure is shown in a message box and
    ''' returned as False, and whatever was already written stays in the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recToolBar))

                SaveString(pBF, mKey)
                SaveString(pBF, mName)
                .Write(CInt(mPanel))
                .Write(mPanelRow)
                .Write(mRowControlNumber)
                .Write(mLocation.X)
                .Write(mLocation.Y)
                .Write(mIsVisible)
                .Write(CInt(eEndRecordType.recToolBar)) ' Arbitrary Number to Check for Load Errors
            End With

            Save = True
        Catch lEx As Exception
            MsgBox("Error Saving Toolbar Properties:" & vbCrLf & lEx.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function
    ''' <summary>
    ''' Reads a record written by Save into this instance. It returns False when the leading byte is
    ''' not the toolbar record type or when any read throws, and the fields read so far stay set.
    ''' Failures are logged only when DebugLevel1 is above 2.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordID As Byte
        Dim lMsg As String
        Dim lEndRecord As Integer

        With pBF
            Try
                lRecordID = .ReadByte
                If lRecordID = eRecordType.recToolBar Then
                    mKey = LoadString(pBF)
                    mName = LoadString(pBF)
                    mPanel = .ReadInt32
                    mPanelRow = .ReadInt32
                    mRowControlNumber = .ReadInt32
                    mLocation.X = .ReadInt32
                    mLocation.Y = .ReadInt32
                    mIsVisible = .ReadBoolean
                    If DebugLevel1 > 2 Then
                        lMsg = "Loaded ToolBar:" & mName & " - " & mKey
                        LogMessage(LogFileName, lMsg)
                    End If
                    ' Files whose load build number is below 126 carry no end marker, so the
                    ' marker is read and checked only from build 126 on. A mismatch means the
                    ' reader is out of step with the record layout.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        lEndRecord = .ReadInt32()
                        If lEndRecord = eEndRecordType.recToolBar Then
                            Load = True
                        Else
                            MsgBox("Error Reading Toolbar Record")
                            Load = False
                        End If
                    Else
                        Load = True
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load ToolBar - Invalid Record")
                    End If
                    Load = False
                End If
            Catch lEx As Exception
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load cToolBar - " & lEx.Message)
                End If
                Load = False
            End Try
        End With
    End Function
#End Region

#Region "Key"
    Public ReadOnly Property Key() As String
        Get
            ' CStr of the enum gives its number, so the key is that number followed by the row
            ' padded to two digits and the place padded to three: panel 1, row 2, place 5 gives
            ' "102005". Sorting these strings orders toolbars by panel, then row, then place, as
            ' long as each number fits its width. With a one-digit panel value, the first three
            ' characters name the panel and row.
            Key = CStr(mPanel) & mPanelRow.ToString("d2") & mRowControlNumber.ToString("d3")
        End Get
    End Property
#End Region

#Region "Create and initializing Methods"
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Takes name, location and visibility from the live strip, and panel, row and place from the
    ''' caller. The other constructors leave panel, row and place at their defaults.
    ''' </summary>
    Public Sub New(pToolStrip As System.Windows.Forms.ToolStrip, pPanel As DalreliaGeneral.eToolStripPanelLocation, pPanelRow As Integer, pRowControlNumber As Integer)
        mName = pToolStrip.Name
        mLocation = pToolStrip.Location
        mIsVisible = pToolStrip.Visible
        mPanel = pPanel
        mPanelRow = pPanelRow
        mRowControlNumber = pRowControlNumber
    End Sub
    Public Sub New(pName As String, pLocation As System.Drawing.Point, pVisible As Boolean)
        mName = pName
        mLocation = pLocation
        mIsVisible = pVisible
    End Sub
    Public Sub New(pToolStrip As System.Windows.Forms.ToolStrip)
        mName = pToolStrip.Name
        mLocation = pToolStrip.Location
        mIsVisible = pToolStrip.Visible
    End Sub
#End Region

#Region "Properties"
    Public Property Panel() As Dalrelia.DalreliaGeneral.eToolStripPanelLocation
        Get
            Panel = mPanel
        End Get
        Set(ByVal value As Dalrelia.DalreliaGeneral.eToolStripPanelLocation)
            mPanel = value
        End Set
    End Property
    Public Property PanelRow() As Integer
        Get
            PanelRow = mPanelRow
        End Get
        Set(ByVal value As Integer)
            mPanelRow = value
        End Set
    End Property
    Public Property RowControlNumber() As Integer
        Get
            RowControlNumber = mRowControlNumber
        End Get
        Set(ByVal value As Integer)
            mRowControlNumber = value
        End Set
    End Property
    ReadOnly Property Name() As String
        Get
            Name = mName
        End Get
    End Property
    Public Property Location() As System.Drawing.Point
        Get
            Location = mLocation
        End Get
        Set(ByVal value As System.Drawing.Point)
            mLocation = value
        End Set
    End Property
    Public Property IsVisible() As Boolean
        Get
            IsVisible = mIsVisible
        End Get
        Set(ByVal value As Boolean)
            mIsVisible = value
        End Set
    End Property
#End Region

End Class
''' <summary>
''' Collection of toolbar settings keyed by cToolBar.Key, so both iteration order and index order
''' follow panel, then row, then place.
''' </summary>
<Serializable()> Public Class colToolBars
    ' local variable(s) to hold property value(s)
    Private mToolBars As New SortedList(Of String, cToolBar)
    ''' <summary>
    ''' The Values of a SortedList is a live view, so this list shows the current toolbars in key
    ''' order without any refresh after Add, Remove or Clear. It is serialized along with the
    ''' collection, which is why the settings binder admits its type.
    ''' </summary>
    Private mToolBarList As IList(Of cToolBar) = mToolBars.Values

#Region " Create Method "
    ''' <summary>
    ''' Writes the collection record: the type byte, the toolbar count, each toolbar's own record,
    ''' then the end marker. If one toolbar fails to save, False is returned at once, leaving the
    ''' stream without the collection's end marker.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Dim lToolBar As cToolBar

        Try
            pBF.Write(CByte(eRecordType.recToolBarCollection))
            If mToolBars.Count > 0 Then
                pBF.Write(mToolBars.Count)
                For Each lToolBar In mToolBarList
                    If Not lToolBar.Save(pBF) Then
                        Return (False)
                    End If
                Next lToolBar
            Else
                pBF.Write(0)   ' No ToolBars
            End If

            pBF.Write(CInt(eEndRecordType.recToolBarCollection)) ' Arbitrary Number to Check for Load Errors
            Save = True
        Catch lEx As Exception
            MsgBox("Error Saving ToolBar Settings:" & vbCrLf & lEx.Message, MsgBoxStyle.Critical)
            Save = False
        End Try


    End Function
    ''' <summary>
    ''' Mirrors Save: reads the type byte and count, then loads that many toolbar records and adds
    ''' each one. A count of zero or less reads no toolbars. The first bad toolbar record stops the
    ''' load with False, and the toolbars already added stay in the collection.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lCount As Integer
        Dim lCounter As Integer
        Dim lToolBar As cToolBar
        Dim lRecordID As Byte
        Dim lEndRecord As Integer

        With pBF
            Try
                lRecordID = .ReadByte
                If lRecordID = eRecordType.recToolBarCollection Then
                    lCount = .ReadInt32
                    If lCount > 0 Then
                        For lCounter = 1 To lCount
                            lToolBar = New cToolBar
                            If lToolBar.Load(pProject, pBF) Then
                                Add(lToolBar)
                            Else
                                If DebugLevel1 > 2 Then
                                    LogMessage(LogFileName, "Load ToolBars - Invalid ToolBar Record")
                                End If
                                Load = False
                                Exit Function
                            End If
                        Next
                    End If
                    ' As with single toolbars, the collection end marker exists only in files from
                    ' build 126 on.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        lEndRecord = .ReadInt32()
                        If lEndRecord = eEndRecordType.recToolBarCollection Then
                            Load = True
                        Else
                            MsgBox("Error Reading Toolbar Collection Record")
                            Load = False
                        End If
                    Else
                        Load = True
                    End If

                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load ToolBars - Invalid Record")
                    End If
                    Load = False
                End If
            Catch lEx As Exception
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load colToolBars - " & lEx.Message)
                End If
                Load = False
            End Try
        End With
    End Function
#End Region

#Region " Methods for the Collection "
    ''' <summary>
    ''' Removes any toolbar with the same name before adding this one under its Key, so a name
    ''' appears at most once. If a different toolbar already holds the same Key, SortedList.Add
    ''' throws and the new toolbar is not added; the failure is only printed to debug output.
    ''' </summary>
    Public Sub Add(ByRef Value As cToolBar)
        Dim lToolBar As cToolBar
        Try
            lToolBar = Me.ItemByName(Value.Name)
            If Not lToolBar Is Nothing Then
                Me.Remove(lToolBar)
            End If
            mToolBars.Add(Value.Key, Value)
        Catch lEx As Exception
            Debug.Print("colToolBars:Add Name:{0} X:{1} Y:{2} Err:{3}", Value.Name, Value.Location.X, Value.Location.Y, lEx.Message)
        End Try
    End Sub
    Public Sub Clear()
        mToolBars.Clear()
    End Sub
    ''' <summary>
    ''' Applies a saved setting to a live strip found by name. The location is applied only when the
    ''' toolbar was saved visible, and the visibility is applied in every case. A strip with no
    ''' saved entry is left as it is.
    ''' </summary>
    Public Sub Restore(pToolStrip As System.Windows.Forms.ToolStrip)
        Dim lToolBar As cToolBar
        Try
            lToolBar = Me.ItemByName(pToolStrip.Name)
            If Not lToolBar Is Nothing Then
                If lToolBar.IsVisible Then
                    pToolStrip.Location = lToolBar.Location
                End If
                pToolStrip.Visible = lToolBar.IsVisible
            End If


        Catch lEx As Exception
            If mToolBars.Count = 0 Then
                Exit Sub
            End If
            Debug.Print("colToolBars:Restore Name:{0} X:{1} Y:{2} Err:{3}", pToolStrip.Name, pToolStrip.Location.X, pToolStrip.Location.Y, lEx.Message)
        End Try


    End Sub
    ''' <summary>
    ''' Removes by Key, so it depends on the toolbar's panel, row and place still matching the
    ''' values it was added under.
    ''' </summary>
    Public Sub Remove(Value As cToolBar)
        Try
            mToolBars.Remove(Value.Key)
        Catch lEx As Exception
            Debug.Print("colToolBars:Remove Name:{0} X:{1} Y:{2} Err:{3}", Value.Name, Value.Location.X, Value.Location.Y, lEx.Message)
        End Try
    End Sub
    ReadOnly Property ToolBarList() As IList(Of cToolBar)
        Get
            ToolBarList = mToolBarList
        End Get
    End Property
    ReadOnly Property Count() As Integer
        Get
            Count = mToolBars.Count()
        End Get
    End Property
#End Region

#Region " Frequently Used Items "
    ' Properties
    ReadOnly Property FirstSpan() As cToolBar
        Get
            ' Returns the toolbar with the lowest Key, or Nothing when the collection is empty.
            FirstSpan = Me.ItemWithZeroIndexOf(0)
        End Get
    End Property
#End Region

#Region " Default " 'Methods for the Collection
    ''' <summary>
    ''' Looks up by Key, not by name. A missing key throws inside the Try before lToolBar is set, so
    ''' the Catch returns Nothing.
    ''' </summary>
    Default ReadOnly Property Item(ByVal pName As String) As cToolBar
        Get
            Dim lToolBar As cToolBar = Nothing
            Try
                lToolBar = mToolBars.Item(pName)
                Return lToolBar
            Catch lEx As Exception
                If lToolBar Is Nothing Then
                    Return Nothing
                Else
                    Debug.Print("colToolBars:Item Name:{0}  Err:{3}", pName, lEx.Message)
                    Return lToolBar
                End If
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Searches the key-ordered list in sequence and returns the first toolbar whose name matches,
    ''' or Nothing.
    ''' </summary>
    Public ReadOnly Property ItemByName(ByVal pName As String) As cToolBar
        Get
            Dim lToolBar As cToolBar

            For Each lToolBar In mToolBarList

                If lToolBar.Name = pName Then
                    Return lToolBar
                End If

            Next

            ItemByName = Nothing
        End Get
    End Property
    ''' <summary>
    ''' An out-of-range index throws inside the list and comes back as Nothing, so callers must
    ''' check the result.
    ''' </summary>
    Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cToolBar
        Get
            Dim lToolBar As cToolBar
            Try
                lToolBar = mToolBarList(pZeroIndex)
                Return lToolBar
            Catch lEx As Exception
                Debug.Print("colSpans:ItemIndexOf: " & lEx.Message)
                ItemWithZeroIndexOf = Nothing
            End Try
        End Get
    End Property
#End Region

#Region "Restore ToolStrips"

    Public Sub RestoreToolStripLayouts(ByVal pChart As frmChart, ByVal pToolStripContainer As System.Windows.Forms.ToolStripContainer)


        Dim lToolStrip As System.Windows.Forms.ToolStrip
        Dim lToolBar As cToolBar
        Dim lToolBars As IEnumerable(Of cToolBar) = mToolBarList
        Dim lMargin As System.Windows.Forms.Padding
        Dim lLayoutStyle As System.Windows.Forms.ToolStripLayoutStyle
        Dim lRow As String = ""

        ' Mono's ToolStripPanel.Join ignores the row: it adds the strip at the end of the panel's last
        ' row when it fits there, where Windows puts it at the start of the given row. Under Mono the
        ' strips of a row are joined first to last, and a row's first strip is given a margin as wide
        ' as the container while it joins, so that it starts a row of its own. Mono also turns a strip
        ' joining the left or right panel into a vertical stack, which its row is sized for: the strip
        ' gets back the layout it had and is sized for it, so its row takes that size.
        Dim lMono As Boolean = Not Type.GetType("Mono.Runtime") Is Nothing
        ' Groups toolbars by their three-character panel-and-row prefix; within a row, strips are
        ' taken from the highest place number down.
        If lMono Then lToolBars = mToolBarList.OrderBy(Function(pToolBar) pToolBar.Key.Substring(0, 3)).ThenByDescending(Function(pToolBar) pToolBar.RowControlNumber)

        ' Only these three panels are cleared and refilled; a toolbar saved for any other panel
        ' matches no case in the Select Case below and is not joined.
        Dim lPanels() As System.Windows.Forms.ToolStripPanel = {pToolStripContainer.TopToolStripPanel, pToolStripContainer.LeftToolStripPanel, pToolStripContainer.RightToolStripPanel}

        ' Strips the layout does not hold leave the panels hidden, as they were when it was saved.
        ' The panels lay their rows out once all strips have joined: Mono lays a joining strip out
        ' in its row again inside that layout, and puts it back where the row first was.
        For Each lPanel As System.Windows.Forms.ToolStripPanel In lPanels
            lPanel.SuspendLayout()
            For Each lToolStrip In lPanel.Controls
                lToolStrip.Visible = False
            Next
            lPanel.Controls.Clear()
        Next

        For Each lToolBar In lToolBars

            ' GetToolStrip maps a saved name to the chart's strip; saved names with no matching
            ' strip are ignored.
            lToolStrip = pChart.GetToolStrip(lToolBar.Name)
            If Not lToolStrip Is Nothing Then
                lToolStrip.Visible = lToolBar.IsVisible
                ' Margin and layout style are kept first so they can be put back after Join,
                ' whatever the Mono steps below change.
                lMargin = lToolStrip.Margin
                lLayoutStyle = lToolStrip.LayoutStyle
                ' lRow holds the previous toolbar's prefix, so a change of prefix marks the first
                ' strip of a new row. Because it starts as an empty string, the first toolbar
                ' always counts as a new row.
                If lMono And lToolBar.Key.Substring(0, 3) <> lRow Then lToolStrip.Margin = New System.Windows.Forms.Padding(0, 0, pToolStripContainer.Width, 0)
                lRow = lToolBar.Key.Substring(0, 3)
                Select Case lToolBar.Panel
                    Case DalreliaGeneral.eToolStripPanelLocation.Top
                        ' PanelRow is one-based while Join takes a zero-based row index, so a
                        ' toolbar saved in row 1 joins row 0.
                        pToolStripContainer.TopToolStripPanel.Join(lToolStrip, lToolBar.PanelRow - 1)
                    Case DalreliaGeneral.eToolStripPanelLocation.Left
                        pToolStripContainer.LeftToolStripPanel.Join(lToolStrip, lToolBar.PanelRow - 1)
                    Case DalreliaGeneral.eToolStripPanelLocation.Right
                        pToolStripContainer.RightToolStripPanel.Join(lToolStrip, lToolBar.PanelRow - 1)
                End Select
                lToolStrip.Margin = lMargin
                If lMono Then
                    lToolStrip.LayoutStyle = lLayoutStyle
                    ' GetPreferredSize with an empty size asks for the size that the restored
                    ' layout style needs.
                    lToolStrip.Size = lToolStrip.GetPreferredSize(System.Drawing.Size.Empty)
                End If
            End If
        Next
        For Each lPanel As System.Windows.Forms.ToolStripPanel In lPanels
            lPanel.ResumeLayout()
        Next
        ' The chart area takes the size the panels leave it: repainted whole.
        pChart.Refresh()

    End Sub

#End Region


End Class
