' Describes how a line is drawn (color, transparency, width in inches, and a dash style built from
' dot and dash lengths in inches) and keeps a GDI+ Pen whose width and dash pattern are that
' description converted to pixels. Conversions use the pixels-per-inch factors sPixelsXPerInch and
' sPixelsYPerInch, which are held outside the class. The factors in force at the last pen rebuild
' are cached, and LinePen calls UpdatePen whenever the outside factors differ from them.
' SetDashPattern is where inch lengths become a pen dash pattern, and the constructors, the width
' setters and every UpdatePen overload pass through it. Save and Load write and read the same
' field sequence as a binary record framed by a type byte and an end marker, and OnDeserialized
' rebuilds the pen, which is excluded from serialization.
#Region "Imports"

Option Strict On
Option Explicit On

Imports System.IO


#End Region

<Serializable()> _
Public Class cLineStyle

    ''' <summary>
    ''' Dot, dot-gap, dash and dash-gap lengths are defaulted by LoadDashDotLengths. SetDashPattern
    ''' scales them to pixels and then to multiples of the pen width.
    ''' </summary>
    Private mDotLen As Single
    Private mDotSpaceLen As Single
    Private mDashLen As Single
    Private mDashSpaceLen As Single
    ''' <summary>
    ''' Holds the last pattern SetDashPattern produced, in multiples of pen width, or Nothing for
    ''' solid lines.
    ''' </summary>
    Private mDashPattern() As Single

    Private mLineDashStyle As System.Drawing.Drawing2D.DashStyle

    Private mLineColor As Color

    ''' <summary>
    ''' Zero is opaque. Transparency and LineColorRGB set the color's alpha to 255 minus this value,
    ''' so it must stay within 0 to 255 or Color.FromArgb throws.
    ''' </summary>
    Private mTransparency As Integer = 0

    Private mLineWidthInches As Single

    ''' <summary>
    ''' UpdatePen() sets this to 1 while sPrinting is True and to 0 otherwise.
    ''' </summary>
    Private mPenBrushType As Integer

    ''' <summary>
    ''' These are the global pixels-per-inch factors as they were when the pen was last built. The
    ''' LinePen getter compares them with the current globals to decide whether to rebuild.
    ''' </summary>
    Private mPixelsXPerInch As Single
    Private mPixelsYPerInch As Single

    ''' <summary>
    ''' The pen is not serialized, so OnDeserialized must recreate it before members that
    ''' dereference mLinePen directly run.
    ''' </summary>
    <NonSerialized()> Private mLinePen As Pen

    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserializing LineStyle")
    End Sub

    ''' <summary>
    ''' Rebuilds the pen from the deserialized color and inch width at the current global X factor,
    ''' then recomputes the dash pattern against that width. Without this, LineColor, Transparency
    ''' and SetDashPattern would hit a null pen.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        'This is immediately after Deserialization
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserialized cLineStyle")

        mLinePen = New Pen(mLineColor, mLineWidthInches * sPixelsXPerInch)
        Call SetDashPattern(mLineDashStyle, mLinePen.Width)
    End Sub

    ''' <summary>
    ''' The pen must exist before SetLineWidthInches, which writes its width and dash pattern. The
    ''' dash style keeps its default of Solid, so 0.01 inch at 100 pixels per inch gives a solid
    ''' 1-pixel black pen.
    ''' </summary>
    Sub New() 'This creates a new generic pen

        LoadDashDotLengths()
        mLinePen = New Pen(Color.Black, 1)
        mLineColor = Color.Black
        Call SetLineWidthInches(0.01, 100)

    End Sub

    ''' <summary>
    ''' The dash style is stored before SetLineWidthInches so that call builds the matching pattern.
    ''' mLineColor is assigned last, but the pen already carries pColor.
    ''' </summary>
    Sub New(ByVal pColor As Color, ByVal pLineWidthInches As Single, ByVal pDashStyle As System.Drawing.Drawing2D.DashStyle, ByVal pPixelsPerInch As Single)

        LoadDashDotLengths()

        mLineDashStyle = pDashStyle
        mLinePen = New Pen(pColor, 1)
        Call SetLineWidthInches(pLineWidthInches, pPixelsPerInch)
        mLineColor = pColor
    End Sub

    ''' <summary>
    ''' Writes the type byte, the four lengths, the pattern, style, ARGB color, transparency, inch
    ''' width, both cached factors and an end marker. Load must read in exactly this order. A write
    ''' failure is shown in a message box and returns False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        '*************    Write Dalrelia Project File Variables  *************
        '
        Try
            With pBF
                .Write(CByte(eRecordType.recLineStyle))
                .Write(mDotLen)
                .Write(mDotSpaceLen)
                .Write(mDashLen)
                .Write(mDashSpaceLen)
                Call SaveSingleArray(pBF, mDashPattern)
                .Write(CInt(mLineDashStyle))
                .Write(mLineColor.ToArgb)
                .Write(mTransparency)
                .Write(mLineWidthInches)
                .Write(mPixelsXPerInch)
                .Write(mPixelsYPerInch)
                .Write(CInt(eEndRecordType.recLineStyle)) 'Const 1024
            End With
            Save = True

        Catch ex As Exception
            MsgBox("Error Saving Line Style:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one record written by Save. A wrong leading type byte is logged and returns False
    ''' after consuming only that byte. Files from build 126 onward also carry the end marker, which
    ''' must match or the load fails, while older files end after the factors. Exceptions are logged
    ''' and give False.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim RecType As Byte
        With pBF
            Try
                RecType = .ReadByte()

                If RecType = eRecordType.recLineStyle Then
                    mDotLen = .ReadSingle
                    mDotSpaceLen = .ReadSingle
                    mDashLen = .ReadSingle
                    mDashSpaceLen = .ReadSingle
                    mDashPattern = LoadSingleArray(pBF)
                    mLineDashStyle = CType(.ReadInt32, System.Drawing.Drawing2D.DashStyle)
                    mLineColor = LoadColor(pBF)
                    mTransparency = .ReadInt32
                    mLineWidthInches = .ReadSingle
                    mPixelsXPerInch = .ReadSingle
                    mPixelsYPerInch = .ReadSingle

                    ' Rebuilds the pen from the loaded values with the current global factors, so
                    ' the stored pattern is recomputed and the loaded factors are overwritten.
                    Call UpdatePen()

                    If DebugLevel1 > 6 Then LogMessage(LogFileName, "Loaded Line Style ")

                    If pProject.sLoadFileVersion.Build >= 126 Then
                        'Default Const to make sure we loaded correctly. 
                        Dim lEndRecord As Int32 = .ReadInt32         '===========================  NOTE CONST 1024 (assume all lines FIXED)
                        If lEndRecord = eEndRecordType.recLineStyle Then
                            Return True
                        Else
                            MsgBox("Error Reading Line Style Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Line Style - Invalid Record")
                End If
                Return False

            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cLineStyle - " & ex.Message)
                Return False
            End Try
        End With
    End Function

    Public Property DotLength() As Single
        Get
            Return mDotLen
        End Get
        Set(ByVal vNewValue As Single)
            mDotLen = vNewValue
        End Set
    End Property

    Public Property DotSpaceLength() As Single
        Get
            Return mDotSpaceLen
        End Get
        Set(ByVal vNewValue As Single)
            mDotSpaceLen = vNewValue
        End Set
    End Property

    Public Property DashLength() As Single
        Get
            Return mDashLen
        End Get
        Set(ByVal vNewValue As Single)
            mDashLen = vNewValue
        End Set
    End Property

    Public Property DashSpaceLength() As Single
        Get
            DashSpaceLength = mDashSpaceLen
        End Get
        Set(ByVal vNewValue As Single)
            mDashSpaceLen = vNewValue
        End Set
    End Property

    Public Property DashPattern() As Single()
        Get
            Return mDashPattern
        End Get
        Set(ByVal vNewValue As Single())
            mDashPattern = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Builds the pen lazily. It then resyncs it through UpdatePen when either global factor has
    ''' moved since the last build, so callers always get a pen sized for the current resolution.
    ''' </summary>
    Public Property LinePen() As Pen
        Get
            If mLinePen Is Nothing Then CreatePen()
            If sPixelsXPerInch <> mPixelsXPerInch Or sPixelsYPerInch <> mPixelsYPerInch Then Call UpdatePen()
            Return mLinePen
        End Get
        Set(ByVal vNewValue As Pen)
            mLinePen = vNewValue
        End Set
    End Property

    Public Property LineDashStyle() As System.Drawing.Drawing2D.DashStyle
        Get
            LineDashStyle = mLineDashStyle
        End Get
        Set(ByVal vNewValue As System.Drawing.Drawing2D.DashStyle)
            mLineDashStyle = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the pattern against the current pen width using the global Y factor.
    ''' SetDashPattern itself stores the new style.
    ''' </summary>
    Public Sub SetLineDashStyle(ByVal pLineDashStyle As System.Drawing.Drawing2D.DashStyle)
        SetDashPattern(pLineDashStyle, mLinePen.Width)
    End Sub

    ''' <summary>
    ''' The getter reads the color from the pen, so it includes whatever alpha the pen holds. The
    ''' setter writes both the pen and the stored color but leaves mTransparency unchanged.
    ''' </summary>
    Public Property LineColor() As Color
        Get
            LineColor = mLinePen.Color
        End Get
        Set(ByVal vNewValue As Color)
            mLinePen.Color = vNewValue
            mLineColor = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Alpha becomes 255 minus the value while RGB is kept, so setting 55 gives alpha 200.
    ''' </summary>
    Public Property Transparency() As Integer
        Get
            Return mTransparency
        End Get
        Set(ByVal vNewValue As Integer)
            mTransparency = vNewValue
            mLineColor = System.Drawing.Color.FromArgb(255 - mTransparency, mLineColor)
            mLinePen.Color = mLineColor
        End Set
    End Property

    ''' <summary>
    ''' The getter drops alpha and returns the pen's RGB fully opaque. The setter applies the
    ''' current transparency, so with transparency 55 pure red becomes red with alpha 200.
    ''' </summary>
    Public Property LineColorRGB() As Color
        Get
            Dim mColor As Color = mLinePen.Color
            Return Color.FromArgb(mColor.R, mColor.G, mColor.B)
        End Get
        Set(ByVal vNewValue As Color)
            mLineColor = Color.FromArgb(255 - mTransparency, vNewValue.R, vNewValue.G, vNewValue.B)
            mLinePen.Color = mLineColor
        End Set
    End Property

    ''' <summary>
    ''' Uses the current global X factor, not the cached one, so 0.02 inch at 300 pixels per inch
    ''' gives 6.
    ''' </summary>
    Public ReadOnly Property LineWidthPixels() As Single
        Get
            Return mLineWidthInches * sPixelsXPerInch
        End Get
    End Property

    Public ReadOnly Property LineWidthInches() As Single
        Get
            Return mLineWidthInches
        End Get
    End Property
    ''' <summary>
    ''' The pen width uses the supplied factor, unrounded, but the cached factors are taken from the
    ''' globals. Because the cache then matches the globals, LinePen will not rebuild, and the pen
    ''' keeps the width from pPixelsPerInch until another update runs.
    ''' </summary>
    Public Sub SetLineWidthInches(ByVal pWidthInches As Single, ByVal pPixelsPerInch As Single)

        mLineWidthInches = pWidthInches
        Dim mWidth As Single = pWidthInches * pPixelsPerInch
        mLinePen.Width = mWidth
        Call SetDashPattern(mLineDashStyle, mLinePen.Width, pPixelsPerInch)

        mPixelsXPerInch = sPixelsXPerInch
        mPixelsYPerInch = sPixelsYPerInch
    End Sub

    ''' <summary>
    ''' Unlike SetLineWidthInches, this rounds the pixel width with CInt, so 0.01 inch at 55 pixels
    ''' per inch gives 0.55, which rounds to 1.
    ''' </summary>
    Public Sub ResetLineWidthPixels(ByVal pPixelsPerInch As Single)

        mLinePen.Width = CInt(mLineWidthInches * pPixelsPerInch)
        Call SetDashPattern(mLineDashStyle, mLinePen.Width, pPixelsPerInch)
        mPixelsXPerInch = sPixelsXPerInch
        mPixelsYPerInch = sPixelsYPerInch
    End Sub

    ''' <summary>
    ''' New() first builds a default pen. After the fields are copied, UpdatePen recolors and
    ''' resizes that pen and recomputes the dash pattern at the current global factors, replacing
    ''' the array reference copied from this instance.
    ''' </summary>
    Public Function Clone() As cLineStyle

        Dim LineStyleNew As New cLineStyle
        With LineStyleNew
            .mDotLen = mDotLen
            .mDotSpaceLen = mDotSpaceLen
            .mDashLen = mDashLen
            .mDashSpaceLen = mDashSpaceLen
            .mDashPattern = mDashPattern
            .mLineDashStyle = mLineDashStyle
            .mLineColor = mLineColor
            .mTransparency = mTransparency
            .mLineWidthInches = mLineWidthInches
            .mPixelsXPerInch = mPixelsXPerInch
            .mPixelsYPerInch = mPixelsYPerInch
            .UpdatePen()
        End With
        Return LineStyleNew

    End Function

    ''' <summary>
    ''' Returns a new pen without storing it in mLinePen, but still overwrites the stored color and
    ''' cached factors. Non-solid styles use the given pattern as is, so it must already be in
    ''' pen-width multiples.
    ''' </summary>
    Private Function CreatePen(ByVal pColor As Color, ByVal pWidth As Single, ByVal pDashStyle As System.Drawing.Drawing2D.DashStyle, ByVal pDashPattern() As Single) As Pen
        Dim pPen As New Pen(pColor, pWidth)
        mLineColor = pColor
        If pDashStyle = Drawing2D.DashStyle.Solid Then
            pPen.DashStyle = Drawing2D.DashStyle.Solid
        Else
            pPen.DashStyle = Drawing2D.DashStyle.Custom
            pPen.DashPattern = pDashPattern
        End If
        mPixelsXPerInch = sPixelsXPerInch
        mPixelsYPerInch = sPixelsYPerInch
        Return pPen

    End Function

    ''' <summary>
    ''' Builds and stores the pen from the saved fields at the global X factor. For non-solid styles
    ''' it reuses mDashPattern as last computed rather than rescaling it to this width.
    ''' </summary>
    Private Function CreatePen() As Pen
        Dim pPen As New Pen(mLineColor, mLineWidthInches * sPixelsXPerInch)
        If mLineDashStyle = Drawing2D.DashStyle.Solid Then
            pPen.DashStyle = Drawing2D.DashStyle.Solid
        Else
            pPen.DashStyle = Drawing2D.DashStyle.Custom
            pPen.DashPattern = mDashPattern
        End If
        mPixelsXPerInch = sPixelsXPerInch
        mPixelsYPerInch = sPixelsYPerInch
        mLinePen = pPen
        Return pPen

    End Function

    ''' <summary>
    ''' The pixel width is rounded with CInt before the dash pattern is rebuilt from it, so the
    ''' pattern ratios match the width actually drawn. Returns Nothing if anything throws, otherwise
    ''' the updated stored pen.
    ''' </summary>
    Public Function UpdatePen(ByVal pColor As Color, ByVal pLineWidthInches As Single, ByVal pDashStyle As System.Drawing.Drawing2D.DashStyle) As Pen

        Try
            mLinePen.Color = pColor
            mLineWidthInches = pLineWidthInches
            mLinePen.Width = CInt(pLineWidthInches * sPixelsXPerInch)
            mLineColor = pColor

            Call SetDashPattern(pDashStyle, mLinePen.Width)

            mPixelsXPerInch = sPixelsXPerInch
            mPixelsYPerInch = sPixelsYPerInch
        Catch ex As Exception
            Debug.Print("Error cLineStyle.UpdatePen - {0}", ex.Message)
            Return Nothing
        End Try
        Return mLinePen
    End Function

    ''' <summary>
    ''' Copies width, color and dash style from another instance, scaling width by the global Y
    ''' factor. The pattern is computed against the unrounded width, and only then is the pen width
    ''' rounded. The color comes from the other instance's pen, alpha included, but mTransparency is
    ''' not copied.
    ''' </summary>
    Public Function UpdatePen(ByVal pLineStyle As cLineStyle) As Pen

        Try
            With pLineStyle
                mLineWidthInches = .LineWidthInches
                Dim mWidth As Single = .LineWidthInches * sPixelsYPerInch
                If mLinePen Is Nothing Then
                    mLinePen = New Pen(.LineColor, mWidth)
                    Call SetDashPattern(.LineDashStyle, mWidth)
                Else
                    mLinePen.Color = .LineColor
                    'SetDashPattern bc Dashstyle even changes Width
                    Call SetDashPattern(.LineDashStyle, mWidth)
                End If
                mLinePen.Width = CInt(mWidth)

                mLineColor = .LineColor
            End With

            mPixelsXPerInch = sPixelsXPerInch
            mPixelsYPerInch = sPixelsYPerInch
        Catch ex As Exception
            Debug.Print("Error cLineStyle.UpdatePen - {0}", ex.Message)
            Return Nothing
        End Try
        Return mLinePen
    End Function

    ''' <summary>
    ''' Rounds the pixel width with CInt before rebuilding the pattern. A width under half a pixel
    ''' rounds to 0, and SetDashPattern then treats the divisor as 1.
    ''' </summary>
    Public Function UpdatePen() As Pen
        'Updates the pen to the current color and line width output coordinates not pixels, 
        'sPixelsPerInch is changed by program to adjust line width on screen to pen width

        'This is called in a lot of software paint drawing routines which slows down drawing
        Try
            If sPrinting = True Then
                mPenBrushType = 1
            Else
                mPenBrushType = 0
            End If

            ' When the pen is created here, its pattern is computed on the unrounded width and
            ' then recomputed below on the rounded width.
            If mLinePen Is Nothing Then
                mLinePen = New Pen(mLineColor, LineWidthPixels)
                Call SetDashPattern(mLineDashStyle, LineWidthPixels)
            End If
            mLinePen.Color = mLineColor
            mLinePen.Width = CInt(LineWidthPixels)
            ' making sure this is correct for printing to printer versus ploter
            Call SetDashPattern(mLineDashStyle, mLinePen.Width)
            mPixelsXPerInch = sPixelsXPerInch
            mPixelsYPerInch = sPixelsYPerInch
        Catch ex As Exception
            Debug.Print("Error cLineStyle.UpdatePen - {0}", ex.Message)
            Return Nothing
        End Try
        Return mLinePen
    End Function

    ''' <summary>
    ''' Converts inch lengths to pixels with pPixelsPerInch, then divides by the pen width because
    ''' GDI+ measures dash entries in multiples of pen width. This keeps dashes at their physical
    ''' length at any width. For example, Dash with the default lengths at 100 pixels per inch and a
    ''' 2-pixel pen gives 12.5/2 and 6.125/2, so the pattern is 6.25, 3.0625, repeated.
    ''' </summary>
    Public Sub SetDashPattern(ByVal pDashStyle As System.Drawing.Drawing2D.DashStyle, ByVal pLineWidthPixels As Single, Optional ByVal pPixelsPerInch As Single = Nothing)
        'mDashLen, mDashSpaceLen, mDotLen, AND mDotSpaceLen are lengths in inches

        Dim DashPatternA(3) As Single
        Dim DotPattern(3) As Single
        Dim DashDotPattern(7) As Single
        Dim DashDotDotPattern(5) As Single

        ' A width below 1 is raised to 1 so a sub-pixel or zero-width pen cannot blow up the
        ' pattern or divide by zero. An omitted factor arrives as 0, which selects the global Y
        ' factor, and passing 0 explicitly does the same.
        If pLineWidthPixels < 1 Then pLineWidthPixels = 1
        If pPixelsPerInch = Nothing Then pPixelsPerInch = sPixelsYPerInch

        'Make sure this is right for screen 55 ppi vs printing 300 or more ppi
        Dim mDashLenPixels As Single = mDashLen * pPixelsPerInch
        Dim mDashSpaceLenPixels As Single = mDashSpaceLen * pPixelsPerInch
        Dim mDotLenPixels As Single = mDotLen * pPixelsPerInch
        Dim mDotSpaceLenPixels As Single = mDotSpaceLen * pPixelsPerInch

        'scaled by the width of the pen so that pattern is always the same ratio

        Select Case pDashStyle

            ' Solid clears the stored pattern, so CreatePen has no pattern to reuse.
            Case Drawing2D.DashStyle.Solid
                mLinePen.DashStyle = Drawing2D.DashStyle.Solid
                mDashPattern = Nothing
                mLineDashStyle = pDashStyle

            Case Drawing2D.DashStyle.Dash
                DashPatternA(0) = mDashLenPixels / pLineWidthPixels
                DashPatternA(1) = mDashSpaceLenPixels / pLineWidthPixels
                DashPatternA(2) = mDashLenPixels / pLineWidthPixels
                DashPatternA(3) = mDashSpaceLenPixels / pLineWidthPixels
                mDashPattern = DashPatternA

                mLinePen.DashStyle = Drawing2D.DashStyle.Custom
                mLinePen.DashPattern = DashPatternA
                mLineDashStyle = pDashStyle

            ' At 100 pixels per inch with a 1-pixel pen, the default lengths give 2 on and 4 off,
            ' repeated.
            Case Drawing2D.DashStyle.Dot
                DotPattern(0) = mDotLenPixels / pLineWidthPixels
                DotPattern(1) = mDotSpaceLenPixels / pLineWidthPixels
                DotPattern(2) = mDotLenPixels / pLineWidthPixels
                DotPattern(3) = mDotSpaceLenPixels / pLineWidthPixels
                mDashPattern = DotPattern

                mLinePen.DashStyle = Drawing2D.DashStyle.Custom
                mLinePen.DashPattern = DotPattern
                mLineDashStyle = pDashStyle


            ' Every gap in this pattern uses the dot-gap length, both after the dash and after the
            ' dot.
            Case Drawing2D.DashStyle.DashDot
                DashDotPattern(0) = mDashLenPixels / pLineWidthPixels
                DashDotPattern(1) = mDotSpaceLenPixels / pLineWidthPixels
                DashDotPattern(2) = mDotLenPixels / pLineWidthPixels
                DashDotPattern(3) = mDotSpaceLenPixels / pLineWidthPixels
                DashDotPattern(4) = mDashLenPixels / pLineWidthPixels
                DashDotPattern(5) = mDotSpaceLenPixels / pLineWidthPixels
                DashDotPattern(6) = mDotLenPixels / pLineWidthPixels
                DashDotPattern(7) = mDotSpaceLenPixels / pLineWidthPixels
                mDashPattern = DashDotPattern

                mLinePen.DashStyle = Drawing2D.DashStyle.Custom
                mLinePen.DashPattern = DashDotPattern
                mLineDashStyle = pDashStyle


            ' Six entries give dash, dash gap, dot, dot gap, dot, dash gap, and the pattern then
            ' repeats from the dash.
            Case Drawing2D.DashStyle.DashDotDot
                DashDotDotPattern(0) = mDashLenPixels / pLineWidthPixels
                DashDotDotPattern(1) = mDashSpaceLenPixels / pLineWidthPixels
                DashDotDotPattern(2) = mDotLenPixels / pLineWidthPixels
                DashDotDotPattern(3) = mDotSpaceLenPixels / pLineWidthPixels
                DashDotDotPattern(4) = mDotLenPixels / pLineWidthPixels
                DashDotDotPattern(5) = mDashSpaceLenPixels / pLineWidthPixels
                mDashPattern = DashDotDotPattern

                mLinePen.DashStyle = Drawing2D.DashStyle.Custom
                mLinePen.DashPattern = DashDotDotPattern
                mLineDashStyle = pDashStyle

            ' Any other style, including Custom, falls back to solid with no stored pattern.
            Case Else
                mLinePen.DashStyle = Drawing2D.DashStyle.Solid
                mLineDashStyle = Drawing2D.DashStyle.Solid
                mDashPattern = Nothing
        End Select
    End Sub

    ''' <summary>
    ''' At 100 pixels per inch these defaults give a 2-pixel dot with 4-pixel gaps and a 12.5-pixel
    ''' dash with a 6.125-pixel gap.
    ''' </summary>
    Private Sub LoadDashDotLengths()
        mDotLen = 0.02
        mDotSpaceLen = 0.04
        mDashLen = 0.125
        mDashSpaceLen = 0.06125
    End Sub

End Class
