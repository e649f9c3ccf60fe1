' Holds the settings for chart marker lines. These cover which marker lines are shown (start and
' end of day, project start, end and update), an optional border line style, and a translucent
' fill whose colour and brush are derived from the fill colour and a transparency value. Property
' setters record each change in mChangesNotSaved. Save writes a binary record framed by a
' record-type byte and an end-of-record integer, and Load reads it back, choosing its layout by
' the file's build number. After a binary Load, ResetCollectionsAfterLoad recolours the existing
' brush; after .NET deserialization OnDeserialized builds a new one, because the brush is not
' serialized.
Imports System.Runtime.Serialization

<Serializable()> Public Class cPropertiesMarkerLine
    'Marker Lines
    Private mStartOfDay As Boolean
    Private mEndOfDay As Boolean
    Private mProjectStartLine As Boolean
    Private mProjectEndLine As Boolean
    Private mProjectUpdateLine As Boolean

    Private mChangesNotSaved As Boolean
    Private mDisplayBorderLine As Boolean
    Private mBorderLineStyle As cLineStyle
    ''' <summary>
    ''' Kept equal to FillColor with alpha set to 255 minus mFillColorTransparency by
    ''' ResetPensAndBrushes and UpdatePensAndBrushes; with the default transparency of 100 the alpha
    ''' is 155.
    ''' </summary>
    Private mMarkerColor As Color 'Calculated using the FillColor and the transparency
    Private mFillColor As Color
    ''' <summary>
    ''' Saved and loaded, but the FillWidthPixels property does not read it and derives its value
    ''' from mFillWidthInches instead.
    ''' </summary>
    Private mFillWidthPixels As Single
    Private mFillWidthInches As Single
    ''' <summary>
    ''' Subtracted from 255 to give the marker alpha, so it must stay within 0 to 255 or
    ''' Color.FromArgb throws; a value of 0 gives a fully opaque marker colour.
    ''' </summary>
    Private mFillColorTransparency As Integer
    'Transparency - 0 is transparent/invisible, 
    <NonSerialized()> Private mMarkerFillBrush As Drawing.SolidBrush

    ''' <summary>
    ''' The print settings below are filled only by Load when the file's build is below 128; Save
    ''' does not write them and they are not serialized.
    ''' </summary>
    <NonSerialized()> Private tLockPrintToDisplaySettings As Boolean
    <NonSerialized()> Private tPrintBorderLine As Boolean
    <NonSerialized()> Private tPrintBorderLineStyle As cLineStyle
    <NonSerialized()> Private tPrintMarkerColor As Color
    <NonSerialized()> Private tPrintFillColor As Color 'Factors in the transparency level, used for fill areas on the drawing surface, drawing area gridlines, etc.
    <NonSerialized()> Private tPrintFillWidthPixels As Single 'Width of border symbol. Used for resizing. Excludes the width of the border itself
    <NonSerialized()> Private tPrintFillWidthInches As Single 'Width of border symbol in inches. Used for resizing.
    <NonSerialized()> Private tPrintFillColorTransparency As Integer
    'Transparency - 0 is transparent/invisible, 
    <NonSerialized()> Private tPrintMarkerFillBrush As Drawing.SolidBrush

    ''' <summary>
    ''' Load replaces the fill colour and transparency but leaves the brush alone, so this recolours
    ''' the brush to match; the parameters are not used.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        UpdatePensAndBrushes()
    End Sub


#Region "    Save And Load Properties"

    ''' <summary>
    ''' Field order must match Load exactly; colours are written as 32-bit ARGB integers and the
    ''' border style by SaveLineStyle between the flags and the colours. If any write fails, a
    ''' message box is shown and False is returned, with a partial record left in the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        'Save Marker Line Properties
        Try
            With pBF
                .Write(CByte(eRecordType.recPropertiesMarkerLine))
                .Write(mStartOfDay)
                .Write(mEndOfDay)
                .Write(mProjectStartLine)
                .Write(mProjectEndLine)
                .Write(mProjectUpdateLine)
                .Write(mDisplayBorderLine)
                Call SaveLineStyle(pBF, mBorderLineStyle)
                '        LineStyle                cLineStyle (Save in subroutine)
                .Write(mMarkerColor.ToArgb)
                .Write(mFillColor.ToArgb)
                .Write(mFillWidthPixels) 'Width of border symbol. Used for resizing. Excludes the width of the border itself
                .Write(mFillWidthInches) 'Width of border symbol in inches. Used for resizing.
                .Write(mFillColorTransparency)
                '        Transparency - 0 is transparent/invisible, 
                .Write(CInt(eEndRecordType.recPropertiesMarkerLine))
            End With 'BF
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Marker Line Properties:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses pProject.sLoadFileVersion.Build to pick the layout: builds below 128 carry an extra
    ''' leading flag and a trailing block of print settings, and builds from 126 end with an Int32
    ''' marker that must match. Returns False on a wrong header, a wrong end marker or any read
    ''' error; read errors are logged only when DebugLevel1 is above 2.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordHeader As Byte
        Dim tString As String
        Dim lEndOfRecord As Integer

        Try
            With pBF
                lRecordHeader = .ReadByte
                ' On a mismatch the header byte has already been consumed, so the stream is no
                ' longer at the record start when False is returned.
                If lRecordHeader = eRecordType.recPropertiesMarkerLine Then
                    If pProject.sLoadFileVersion.Build < 128 Then
                        ' Read only to keep the stream aligned for builds below 128; Save does not
                        ' write this value.
                        tLockPrintToDisplaySettings = .ReadBoolean
                    End If
                    mStartOfDay = .ReadBoolean
                    mEndOfDay = .ReadBoolean
                    mProjectStartLine = .ReadBoolean
                    mProjectEndLine = .ReadBoolean
                    mProjectUpdateLine = .ReadBoolean
                    mDisplayBorderLine = .ReadBoolean
                    mBorderLineStyle = LoadLineStyle(pProject, pBF)
                    mMarkerColor = LoadColor(pBF)
                    mFillColor = LoadColor(pBF)
                    mFillWidthPixels = .ReadSingle 'Width of border symbol. Used for resizing. Excludes the width of the border itself
                    mFillWidthInches = .ReadSingle 'Width of border symbol in inches. Used for resizing.
                    mFillColorTransparency = .ReadInt32
                    '    Transparency - 0 is transparent/invisible,disabled in 3.3.53 replaced with Border Style settings
                    If pProject.sLoadFileVersion.Build < 128 Then
                        tPrintBorderLine = .ReadBoolean
                        tPrintBorderLineStyle = LoadLineStyle(pProject, pBF)
                        tPrintMarkerColor = LoadColor(pBF)
                        tPrintFillColor = LoadColor(pBF)
                        tPrintFillWidthPixels = .ReadSingle 'Width of border symbol. Used for resizing. Excludes the width of the border itself
                        tPrintFillWidthInches = .ReadSingle 'Width of border symbol in inches. Used for resizing.
                        tPrintFillColorTransparency = .ReadInt32 'Transparency - 0 is transparent/invisible, disabled in 3.3.53 replaced with Border Style settings
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Load PropertyMarkerLine - Invalid Record")
                    End If
                    Return False 'error condition
                End If
                If DebugLevel1 > 6 Then
                    tString = "Loaded PropertyMarkerLine"
                    LogMessage(LogFileName, tString)
                End If

                ' For builds 126 and 127 both the print block and the end marker are read; below
                ' build 126 the record has no end marker and ends after the print block.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lEndOfRecord = .ReadInt32
                    If lEndOfRecord <> eEndRecordType.recPropertiesMarkerLine Then
                        MsgBox("Error Reading Marker Line Properties Record")
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            End With 'bf
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load cPropertyMarkerLine - " & ex.Message)
            End If
            Return False
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Defaults give a start-of-day line only, a thin solid black border and an OrangeRed fill at
    ''' transparency 100, so the marker colour has alpha 155.
    ''' </summary>
    Public Sub New()
        'Setup defaults
        mProjectStartLine = False
        mProjectEndLine = False
        mProjectUpdateLine = False
        mChangesNotSaved = False

        mStartOfDay = True
        mEndOfDay = False
        mProjectStartLine = False
        mProjectEndLine = False
        mProjectUpdateLine = False

        mDisplayBorderLine = True
        mBorderLineStyle = New cLineStyle(Color.Black, 0.01, System.Drawing.Drawing2D.DashStyle.Solid, sPixelsXPerInch)

        mFillColorTransparency = 100
        mFillColor = Color.OrangeRed

        mMarkerColor = Color.FromArgb(255 - mFillColorTransparency, mFillColor)

        mFillWidthInches = 0.05
        ' Created here so that UpdatePensAndBrushes, which only recolours an existing brush, works
        ' on instances filled by Load or Clone.
        mMarkerFillBrush = New Drawing.SolidBrush(mMarkerColor)
    End Sub

    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim pString As String = "....>OnDeserializing cPropertiesMarkerLine"
            LogMessage(LogFileName, pString)
        End If
    End Sub
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim pString As String = "....>OnDeserialized cPropertiesMarkerLine"
            LogMessage(LogFileName, pString)
        End If
        ' The brush field is NonSerialized and comes back as Nothing, so a new brush must be
        ' created rather than recoloured.
        ResetPensAndBrushes()
    End Sub
    '=============================================================
    '   Public variables and properties
    '=============================================================
    Public Property StartOfDay() As Boolean
        Get
            Return mStartOfDay
        End Get
        Set(ByVal value As Boolean)
            mStartOfDay = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property EndOfDay() As Boolean
        Get
            Return mEndOfDay
        End Get
        Set(ByVal value As Boolean)
            mEndOfDay = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ProjectStartLine() As Boolean
        Get
            Return mProjectStartLine
        End Get
        Set(ByVal value As Boolean)
            mProjectStartLine = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ProjectEndLine() As Boolean
        Get
            Return mProjectEndLine
        End Get
        Set(ByVal value As Boolean)
            mProjectEndLine = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ProjectUpdateLine() As Boolean
        Get
            Return mProjectUpdateLine
        End Get
        Set(ByVal value As Boolean)
            mProjectUpdateLine = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Changing FillColor or FillColorTransparency does not refresh the marker colour or brush;
    ''' UpdatePensAndBrushes must be called afterwards.
    ''' </summary>
    Public Property FillColor() As Color
        Get
            Return mFillColor
        End Get
        Set(ByVal value As Color)
            mFillColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property FillWidthInches() As Single
        Get
            Return mFillWidthInches
        End Get
        Set(ByVal value As Single)
            mChangesNotSaved = True
            mFillWidthInches = value
        End Set
    End Property
    Public ReadOnly Property FillWidthPixels() As Single
        Get
            ' Computed from inches on each read, so it follows the current sPixelsXPerInch; for
            ' example, 0.05 inches at 96 pixels per inch gives 4.8 pixels.
            Return mFillWidthInches * sPixelsXPerInch
        End Get
    End Property
    Public Property FillColorTransparency() As Integer
        Get
            Return mFillColorTransparency
        End Get
        Set(ByVal value As Integer)
            mFillColorTransparency = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayBorderLine() As Boolean 'Create line border around marker. Corresponds to the boolean pPrintBorderLine properties
        Get
            Return mDisplayBorderLine
        End Get
        Set(ByVal value As Boolean)
            mDisplayBorderLine = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property BorderLineStyle() As cLineStyle 'Create line border around marker. Corresponds to the  pPrintBorderLine properties
        Get
            Return mBorderLineStyle
        End Get
        Set(ByVal value As cLineStyle) 'Colors and widths are auto-sized based on print or pPrintBorder line setting
            mBorderLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public ReadOnly Property BorderLinePen() As Pen
        Get
            ' Returns the pen of whichever line style is currently assigned, so replacing
            ' BorderLineStyle changes the pen returned.
            Return mBorderLineStyle.LinePen
        End Get
    End Property
    Public Property MarkerFillBrush() As Drawing.SolidBrush
        Get
            Return mMarkerFillBrush
        End Get
        Set(ByVal value As Drawing.SolidBrush)
            ' Stores the given brush without touching mMarkerColor; a later UpdatePensAndBrushes
            ' recolours this same brush object.
            mMarkerFillBrush = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Fields are copied directly rather than through the setters, so the copy's mChangesNotSaved
    ''' stays False from its constructor. The brush and border style are cloned so the copy shares
    ''' neither with this instance; pProject is not used.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cPropertiesMarkerLine
        Dim lDest As New cPropertiesMarkerLine
        With lDest
            .mStartOfDay = mStartOfDay
            .mEndOfDay = mEndOfDay
            .mProjectStartLine = mProjectStartLine
            .mProjectEndLine = mProjectEndLine
            .mProjectUpdateLine = mProjectUpdateLine
            .mMarkerColor = mMarkerColor
            .mFillColor = mFillColor
            .mFillColorTransparency = mFillColorTransparency
            .mFillWidthInches = mFillWidthInches
            .mMarkerFillBrush = mMarkerFillBrush.Clone
            .mDisplayBorderLine = mDisplayBorderLine
            .mBorderLineStyle = mBorderLineStyle.Clone
            ' Recolours the cloned brush and recomputes the marker colour from the copied fill
            ' colour and transparency.
            .UpdatePensAndBrushes()
        End With 'ldest
        Return lDest
    End Function
    Public Sub ResetPensAndBrushes()
        ' Creates a new brush, which is needed when mMarkerFillBrush is Nothing after .NET
        ' deserialization.
        mMarkerColor = Color.FromArgb(255 - mFillColorTransparency, mFillColor)
        mMarkerFillBrush = New Drawing.SolidBrush(mMarkerColor)
    End Sub
    Public Sub UpdatePensAndBrushes()
        ' Recolours the existing brush in place, so any holder of that brush sees the new colour;
        ' mMarkerFillBrush must not be Nothing here.
        mMarkerColor = Color.FromArgb(255 - mFillColorTransparency, mFillColor)
        mMarkerFillBrush.Color = mMarkerColor
    End Sub
    ''' <summary>
    ''' Copies the given settings into the project's default marker-line object through its setters,
    ''' so the default's mChangesNotSaved becomes True; the instance this is called on is neither
    ''' read nor changed.
    ''' </summary>
    Public Sub SetMarkerLineDefaults(ByVal pProject As cDalreliaProject, ByVal pPropertiesMarkerLine As cPropertiesMarkerLine)
        With pProject.Properties.MarkerLineDefault
            .StartOfDay = pPropertiesMarkerLine.StartOfDay
            .EndOfDay = pPropertiesMarkerLine.EndOfDay
            .ProjectStartLine = pPropertiesMarkerLine.ProjectStartLine
            .ProjectEndLine = pPropertiesMarkerLine.ProjectEndLine
            .ProjectUpdateLine = pPropertiesMarkerLine.ProjectUpdateLine
            .DisplayBorderLine = pPropertiesMarkerLine.DisplayBorderLine
            ' Cloned so the project default does not share a line style object with the source
            ' settings.
            .BorderLineStyle = pPropertiesMarkerLine.BorderLineStyle.Clone
            .FillColorTransparency = pPropertiesMarkerLine.FillColorTransparency
            .FillColor = pPropertiesMarkerLine.FillColor
            .FillWidthInches = pPropertiesMarkerLine.FillWidthInches
            ' Called last because the FillColor and FillColorTransparency setters do not refresh
            ' the marker colour or brush.
            .UpdatePensAndBrushes()
        End With 'pProject.Properties.MarkerLineDefault
    End Sub
End Class
