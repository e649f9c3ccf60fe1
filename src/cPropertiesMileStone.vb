' Holds the drawing settings for a milestone symbol (shape, size, rotation, colours, border and
' placement) and turns them into pixel polygons for painting. The shape builders produce an
' unrotated outline centred on the origin. The rotation routines turn that outline about the
' origin, and MileStoneCenter shifts the turned outline to a screen position. Each stage is cached
' in its own field, so a change to symbol, height or angle needs the later stages rebuilt in that
' same order. Brushes are kept in step with the colour fields and are rebuilt when the global
' printing flag flips. State is persisted both by a hand-written binary record and by .NET
' serialization, which skips the brushes.
Imports Dalrelia.DalreliaGeneral

<Serializable()> _
  Public Class cPropertiesMileStone
    Private mClassName As String
    ''' <summary>
    ''' Set True by most property setters, including HeightInches, so loading or defaulting the
    ''' height marks the object changed unless the flag is reset afterward.
    ''' </summary>
    Private mChangesNotSaved As Boolean = False
    Private mDayLocation As eMileStoneDayLocation = eMileStoneDayLocation.DayCenter
    Private mRowLocation As eMileStoneRowLocation = eMileStoneRowLocation.RowCenter
    ''' <summary>
    ''' Used as a point, with Width as X and Height as Y; RotateByHandle treats it as the pixel
    ''' centre the symbol turns about.
    ''' </summary>
    Private mLocationCoord As Drawing.Size
    Private mMileStoneSymbol As eMileStoneSymbolType
    ''' <summary>
    ''' Unrotated outline in pixels, centred on the origin and built by InitSymbol; the two arrays
    ''' below are derived from it and go stale if it changes without rebuilding them.
    ''' </summary>
    Private mMileStoneBorderPath() As PointF
    ''' <summary>
    ''' mMileStoneBorderPath turned by the current angle, or by its whole-degree rounding when
    ''' rebuilt through RotatedDegrees.
    ''' </summary>
    Private mMileStoneBorderPathRotated() As PointF
    ''' <summary>
    ''' Rotated outline moved to its screen position; filled only by MileStoneCenter or its property
    ''' setter.
    ''' </summary>
    Private mMilestoneBorderPathRotatedOffset() As PointF
    ''' <summary>
    ''' Angle in radians; because the GDI+ y axis grows downward, a positive angle turns the outline
    ''' clockwise on screen.
    ''' </summary>
    Private mRotatedRadians As Double
    <NonSerialized()> Private mBrushFill As SolidBrush  'Brush for Fill
    <NonSerialized()> Private mBrushComplete As SolidBrush  'Used when Task % Complete > 0 And < 100
    ''' <summary>
    ''' Records whether the brushes and outlines were last built for printing or for display;
    ''' CheckPensAndBrushes compares it with sPrinting to decide whether to rebuild.
    ''' </summary>
    Private mCurrentBrushType As Integer = eBrushType.Display
    <NonSerialized()> Private tLockPrintToDisplaySettings As Boolean
    Private mHeightInches As Single
    Private mHalfHeightInches As Single
    ''' <summary>
    ''' Derived from mHeightInches using the vertical resolution, while the outline builders use
    ''' sPixelsXPerInch.
    ''' </summary>
    Private mHeightPixels As Integer
    Private mHalfHeightPixels As Integer
    Private mBorderStyle As cLineStyle
    Private mFillColor As Color         'Color for Fill
    Private mFillColorTransparency As Integer
    Private mCompleteColor As Color   'Color when Task % Complete > 0 And < 100

    <NonSerialized()> Private tPrintHeightInches As Single
    <NonSerialized()> Private tPrintHalfHeightInches As Single
    <NonSerialized()> Private tPrintHeightPixels As Single
    <NonSerialized()> Private tPrintHalfHeightPixels As Single
    <NonSerialized()> Private tPrintBorderStyle As cLineStyle
    <NonSerialized()> Private tPrintFillColor As Color         'Color for Fill
    <NonSerialized()> Private tPrintCompleteColor As Color   'Color when Task % Complete > 0 And < 100
    <NonSerialized()> Private tPrintFillColorTransparency As Integer
    <NonSerialized()> Private tPrintBrushFill As SolidBrush  'Brush for Fill
    <NonSerialized()> Private tPrintBrushComplete As SolidBrush  'Used when Task % Complete > 0 And < 100

    Public Sub New()

    End Sub
    
    ''' <summary>
    ''' Named instances start from the user's saved defaults. The parameterless constructor leaves
    ''' every field at its initial value, so brushes and outlines stay Nothing until Load or another
    ''' caller fills them.
    ''' </summary>
    Public Sub New(ByVal pClassName As String)
      mClassName = pClassName
      SetMileStoneDefaults()
    End Sub

    ''' <summary>
    ''' Writes one record: a type byte, the fields in the exact order Load reads them, the border
    ''' style, then an Int32 end marker. Any change here must be mirrored in Load behind a version
    ''' test. On failure the user sees a message box and False is returned, with any bytes already
    ''' written left in the stream. ChangesNotSaved is written as it stands and not cleared.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
      Try
        With pBF
          .Write(CByte(eRecordType.recPropertiesMileStone))
          SaveString(pBF, mClassName)
          .Write(mChangesNotSaved)
          .Write(mDayLocation)
          .Write(mRowLocation)
          .Write(mLocationCoord.Width)
          .Write(mLocationCoord.Height)
          .Write(mMileStoneSymbol)
          .Write(mRotatedRadians)
          .Write(mCurrentBrushType)
          .Write(mHeightInches)
          ' Colours are stored as their 32-bit ARGB value, so the fill alpha is saved both inside
          ' this value and as the separate transparency number.
          .Write(mFillColor.ToArgb)
          .Write(mFillColorTransparency)
          .Write(mCompleteColor.ToArgb)
          SaveLineStyle(pBF, mBorderStyle)
          .Write(CInt(eEndRecordType.recPropertiesMileStone))
        End With
        Return True
      Catch ex As Exception
        MsgBox("Error Saving Milestone Properties:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        Return False
      End Try
    End Function

    ''' <summary>
    ''' Reads the record written by Save, branching on pProject.sLoadFileVersion.Build. Files below
    ''' 128 carry an extra flag and a trailing block of print settings, row location exists only
    ''' from 129, and the end marker only from 126. Returns False without reading further when the
    ''' first byte is not this record type; that byte has already been consumed. After reading, it
    ''' rebuilds the outline and brushes so the object is ready to draw.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
      Try
        With pBF
          Dim tByte As Byte = .ReadByte
          If tByte = eRecordType.recPropertiesMileStone Then
            mClassName = LoadString(pBF)
            If pProject.sLoadFileVersion.Build < 128 Then
              tLockPrintToDisplaySettings = .ReadBoolean
            End If
            Dim tChangesNotSaved As Boolean = .ReadBoolean
            mChangesNotSaved = tChangesNotSaved
            mDayLocation = CType(.ReadInt32, eMileStoneDayLocation)
            If pProject.sLoadFileVersion.Build >= 129 Then
              ' Older files have no row location, so mRowLocation keeps its current value, which
              ' is RowCenter for a freshly constructed object.
              mRowLocation = CType(.ReadInt32, eMileStoneRowLocation)
            End If
            mLocationCoord = New Drawing.Size
            mLocationCoord.Width = .ReadInt32
            mLocationCoord.Height = .ReadInt32
            mMileStoneSymbol = CType(.ReadInt32, eMileStoneSymbolType)
            mRotatedRadians = .ReadDouble
            mCurrentBrushType = .ReadInt32
            ' Set through the property so the half-height and pixel fields are recomputed. The
            ' setter also forces mChangesNotSaved True, which is why the saved flag is reapplied
            ' on the next line.
            HeightInches = .ReadSingle
            mChangesNotSaved = tChangesNotSaved
            mFillColor = LoadColor(pBF)
            mFillColorTransparency = .ReadInt32
            mCompleteColor = LoadColor(pBF)
            mBorderStyle = LoadLineStyle(pProject, pBF)

            If pProject.sLoadFileVersion.Build < 128 Then
              tPrintHeightInches = .ReadSingle
              tPrintFillColor = LoadColor(pBF)
              tPrintFillColorTransparency = .ReadInt32
              tPrintCompleteColor = LoadColor(pBF)
              tPrintBorderStyle = LoadLineStyle(pProject, pBF)
            End If
            ' The outline arrays are not part of the record. They are rebuilt here from symbol,
            ' height and rotation, and the rotation passes through RotatedDegrees, so it is
            ' rounded to a whole degree.
            mMileStoneBorderPath = InitSymbol(mMileStoneSymbol, mHeightInches)
            mMileStoneBorderPathRotated = RotateSymbol(RotatedDegrees(), mHeightInches, mMileStoneBorderPath)
            ' Recreates or recolours the brushes and records the current printing mode.
            UpdatePensAndBrushes()
            If DebugLevel1 > 6 Then LogMessage(LogFileName, "Loaded PropertiesMileStone")
            ' Files from build 126 on end the record with an Int32 marker; a mismatch means the
            ' reader is out of step with the writer.
            If pProject.sLoadFileVersion.Build >= 126 Then
              Dim tRecEnd As Int32 = .ReadInt32
              If tRecEnd = eEndRecordType.recPropertiesMileStone Then
                Return True
              Else
                MsgBox("Error Reading Milestone Properties Record")
                Return False
              End If
            Else
              Return True
            End If
          Else
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertiesMileStone - Invalid Record")
            Return False
          End If
        End With
      Catch ex As Exception
        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPropertiesMileStone - " & ex.Message)
        Return False
      End Try
    End Function

    ''' <summary>
    ''' Order matters here. Transparency must be set before FillColorRGB because that setter builds
    ''' the alpha from it, and mBrushFill must exist first because the setter recolours it. Height
    ''' and rotation must be set before the outline is built and turned.
    ''' </summary>
    Public Sub SetMileStoneDefaults()
      With My.Settings
        mMileStoneSymbol = .MileStoneDefaultSymbolType
        HeightInches = .MileStoneDefaultHeightInches
        RotatedDegrees = .MileStoneDefaultDegreesRotated
        ' Border width is passed in inches together with the horizontal resolution, so the line
        ' style can work out its pixel width.
        mBorderStyle = New cLineStyle(.MileStoneDefaultBorderLineColor, .MileStoneDefaultBorderWidthInches, .MileStoneDefaultBorderLineDashStyle, sPixelsXPerInch)
        mFillColorTransparency = .MileStoneDefaultFillColorTransparency
        mBrushFill = New SolidBrush(.MileStoneDefaultFillColor)
        FillColorRGB = .MileStoneDefaultFillColor
        mCompleteColor = .MileStoneDefaultCompleteColor
        mBrushComplete = New SolidBrush(mCompleteColor)
        mMileStoneBorderPath = InitSymbol(mMileStoneSymbol, mHeightInches)
        ' RotatedDegrees returns Integer, so this picks the degrees overload of RotateSymbol,
        ' which converts back to radians.
        mMileStoneBorderPathRotated = RotateSymbol(RotatedDegrees(), mHeightInches, mMileStoneBorderPath)
      End With
    End Sub
    ''' <summary>
    ''' Copies the current look into My.Settings so later instances created with a class name start
    ''' from it; location, placement and class name are not part of the defaults. mFillColor is
    ''' stored with its alpha, which SetMileStoneDefaults replaces via FillColorRGB and the saved
    ''' transparency.
    ''' </summary>
    Public Sub SaveMileStoneDefaults()
      With My.Settings
        .MileStoneDefaultSymbolType = mMileStoneSymbol
        .MileStoneDefaultDegreesRotated = RotatedDegrees()
        .MileStoneDefaultHeightInches = HeightInches()
        .MileStoneDefaultBorderLineColor = mBorderStyle.LineColor
        .MileStoneDefaultBorderWidthInches = mBorderStyle.LineWidthInches
        .MileStoneDefaultBorderLineDashStyle = mBorderStyle.LineDashStyle
        .MileStoneDefaultFillColor = mFillColor
        .MileStoneDefaultFillColorTransparency = mFillColorTransparency
        .MileStoneDefaultCompleteColor = mCompleteColor
      End With
    End Sub

    Public Property ClassName() As String
      Get
        Return mClassName
      End Get
      Set(ByVal pClassName As String)
        mClassName = pClassName
      End Set
    End Property


    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
      If DebugLevel1 > 3 Then
        LogMessage(LogFileName, "....>OnDeserializing cPropertiesMileStone")
      End If
    End Sub
    ''' <summary>
    ''' Binary deserialization leaves the NonSerialized brushes Nothing, so they are recreated here
    ''' from the colour fields. A zero height is replaced with 0.3 inches through the property,
    ''' which recomputes the pixel fields and marks the object changed.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
      If DebugLevel1 > 3 Then
        LogMessage(LogFileName, "....>OnDeserialized cPropertiesMileStone for Class: " & mClassName)
      End If
      If mHeightInches = 0 Then HeightInches = 0.3
      ResetPensAndBrushes()
    End Sub

    Public Property LocationCoord() As Drawing.Size
      Get
        Return mLocationCoord
      End Get
      Set(ByVal value As Drawing.Size)
        mLocationCoord = value
      End Set
    End Property

    Public Property DayLocation() As eMileStoneDayLocation
      Get
        Return mDayLocation
      End Get
      Set(ByVal value As eMileStoneDayLocation)
        mDayLocation = value
      End Set
    End Property
    Public Property RowLocation() As eMileStoneRowLocation
      Get
        Return mRowLocation
      End Get
      Set(ByVal value As eMileStoneRowLocation)
        mRowLocation = value
      End Set
    End Property

    Public Property RotatedRadians() As Double
      Get
        Return mRotatedRadians
      End Get
      Set(ByVal pValue As Double)
        mRotatedRadians = pValue
      End Set
    End Property
    ''' <summary>
    ''' Converts between the stored radians and whole degrees. The getter rounds with CInt, which
    ''' rounds halves to even: pi/2 gives 90, and -0.5 radians (about -28.65 degrees) gives -29. The
    ''' setter multiplies by pi/180, so 90 becomes about 1.5708. Any trip through degrees therefore
    ''' loses the fraction of a degree.
    ''' </summary>
    Public Property RotatedDegrees() As Integer
      Get
        If mRotatedRadians = 0 Then
          Return 0
        Else
          Return CInt(mRotatedRadians * 360 / (2 * Math.PI))
        End If
      End Get
      Set(ByVal pValue As Integer)
        mRotatedRadians = (pValue) * 0.017453292519943295
      End Set
    End Property
    ''' <summary>
    ''' Turns each point about the origin with the standard 2-D rotation and returns a new array,
    ''' leaving pBorderPath untouched. With an angle of -pi/2, the triangle apex (15, 0) moves to
    ''' (0, -15), straight up on screen.
    ''' </summary>
    Public Function RotateSymbol(ByVal pRadians As Double, ByVal pHeightInches As Single, ByVal pBorderPath() As PointF) As PointF()
      Dim tHeightPixels As Single '
      Dim tHeightPixelsDouble As Double
      Dim tHalf As Single

      tHeightPixels = (pHeightInches * sPixelsXPerInch)
      tHeightPixelsDouble = tHeightPixels
      Dim tRoundedHeightPixelsDouble As Integer = Math.Round(tHeightPixelsDouble)

      If tRoundedHeightPixelsDouble Mod 2 <> 0 Then
        'Add 1 pixel to height to eliminate offset error for odd height
        tRoundedHeightPixelsDouble += 1
      End If

      tHalf = CSng(tRoundedHeightPixelsDouble / 2)
      ' Cloning gives an array of the right length to fill, so the caller's outline is never
      ' modified in place.
      Dim pPath() As PointF = CType(pBorderPath.Clone, Drawing.PointF())

      Dim tIdx As Int32

      For tIdx = 0 To pBorderPath.Length - 1
        Dim tPoint As PointF = pBorderPath(tIdx)
        Dim tPointRotated As New PointF
        tPointRotated.X = tPoint.X * Math.Cos(pRadians) _
                          - tPoint.Y * Math.Sin(pRadians)
        tPointRotated.Y = tPoint.X * Math.Sin(pRadians) _
                          + tPoint.Y * Math.Cos(pRadians)
        pPath(tIdx) = tPointRotated
      Next

      Return pPath


    End Function
    ''' <summary>
    ''' Turns a single integer point about the origin by the stored angle, in the same way
    ''' RotateSymbol turns whole outlines.
    ''' </summary>
    Public Function RotatedPoint(ByVal pX As Integer, ByVal pY As Integer) _
        As Drawing.PointF

      Dim tPoint As New Drawing.PointF(pX, pY)
      Return RotatedPoint(tPoint)

    End Function
    Public Function RotatedPoint( _
        ByVal pPointToRotate As PointF) As Drawing.PointF

      Dim Result As New PointF

      Result.X = pPointToRotate.X * Math.Cos(mRotatedRadians) _
                 - pPointToRotate.Y * Math.Sin(mRotatedRadians)
      Result.Y = pPointToRotate.X * Math.Sin(mRotatedRadians) _
                 + pPointToRotate.Y * Math.Cos(mRotatedRadians)
      Return Result

    End Function
    ''' <summary>
    ''' Sets the rotation so the symbol's +X axis points from its centre (mLocationCoord) toward the
    ''' mouse, then rebuilds the rotated outline. Acos gives 0 to pi, and the sign of the flipped Y
    ''' picks the half plane. A mouse straight right gives 0. Straight above gives vector (0, 10),
    ''' acos pi/2, result -pi/2. Straight below gives (0, -10) and pi/2 - 2pi = -3pi/2, the same
    ''' direction as +pi/2. The new angle is stored and returned.
    ''' </summary>
    Public Function RotateByHandle(ByVal pMouseX As Integer, ByVal pMouseY As Integer) As Double

      'NOTES-
      'http: 'triangleformulas.com/inverse-tangent/s
      'The Math.Atan function available in VB.NET only gives values between 
      'negative pi/2 and positive pi/2.  There is a simple adjustment for 
      'deciding what the proper value is in the other two quadrants.


      'Returns values between -pi and pi
      'Note that the y-axis is inverted when drawing onto the Windows 
      'coordinate space
      Dim tVectorToMouseTemp As Drawing.Point = _
          New System.Drawing.Point(pMouseX - mLocationCoord.Width, _
          mLocationCoord.Height - pMouseY)
      Dim tVectorToMouse As PointF = CType(tVectorToMouseTemp, PointF)

      Dim tHypotenuse As Double
      Dim tCosine As Double
      Dim tRadians As Double

      'Find the length (hypotenuse of right triange via Pythagorean Formula)
      tHypotenuse = Math.Sqrt((Math.Pow(tVectorToMouse.X, 2) _
          + Math.Pow(tVectorToMouse.Y, 2)))
      ' A mouse exactly on the centre has no direction, so the angle is left unchanged and the
      ' rotated outline is not rebuilt.
      If tHypotenuse = 0 Then Return mRotatedRadians

      'Find the cosine (use arc-cos to return angle)
      tCosine = tVectorToMouse.X / tHypotenuse

      'Find the angle
      tRadians = Math.Acos(tCosine)

      'Adjust the radian measure if needed
      Dim pi As Double = Math.PI
      ' Both X branches compute the same thing, so only the sign of Y decides the formula.
      If tVectorToMouse.X < 0 Then
        If tVectorToMouse.Y < 0 Then
          'The adjustment would make this negative, but since we are
          'inverting Y axis, we want to return a negative count of 
          'radians, to cause the symbol to rotate clockwise with mouse movement
          RotateByHandle = -(2 * pi - tRadians)
        Else
          RotateByHandle = -tRadians
        End If
      Else
        If tVectorToMouse.Y < 0 Then
          'The adjustment would make this negative, but since we are
          'inverting Y axis, we want to return a negative count of 
          'radians, to cause the symbol to rotate clockwise with mouse movement
          RotateByHandle = -(2 * pi - tRadians)
        Else
          RotateByHandle = -tRadians
        End If
      End If

      ' The return variable RotateByHandle is a Double, so this calls the radians overload of
      ' RotateSymbol on the unrotated outline.
      mMileStoneBorderPathRotated = _
      RotateSymbol(RotateByHandle, mHeightInches, Me.MileStoneBorderPath)
      mRotatedRadians = RotateByHandle
    End Function
    ''' <summary>
    ''' Degrees overload: converts with pi/180 and delegates to the radians version, returning an
    ''' empty outline as is. Overload choice follows the argument type, so an Integer 90 means
    ''' degrees while a Double 90.0 means radians.
    ''' </summary>
    Public Function RotateSymbol(ByVal pDegrees As Integer, ByVal pHeightInches As Single, ByVal pBorderPath() As PointF) As PointF()
      If pBorderPath.Length = 0 Then Return pBorderPath
      Dim tRotatedRadians As Double = pDegrees * 0.017453292519943295
      Return RotateSymbol(tRotatedRadians, pHeightInches, pBorderPath)
    End Function
    ''' <summary>
    ''' Rebuilds from the stored outline and height. The default of 100 is a marker meaning "use
    ''' mRotatedRadians", so an explicit angle of exactly 100 radians cannot be requested. The
    ''' result is returned, not stored.
    ''' </summary>
    Public Function RotateSymbol(Optional ByVal pRadiansToRotate As Double = 100.0) As PointF()
      Dim tRotatedRadians As Double
      If mMileStoneBorderPath.Length = 0 Then Return mMileStoneBorderPath
      If pRadiansToRotate = 100 Then
        tRotatedRadians = mRotatedRadians
      Else
        tRotatedRadians = pRadiansToRotate
      End If
      Return RotateSymbol(tRotatedRadians, mHeightInches, mMileStoneBorderPath)
    End Function

    ''' <summary>
    ''' Picks the outline builder for the symbol type, and any unlisted type falls back to the
    ''' triangle. Each builder converts the height to pixels with sPixelsXPerInch, rounds it, and
    ''' bumps an odd result up by one so the half height is a whole number.
    ''' </summary>
    Public Function InitSymbol(ByVal pSymbolType As eMileStoneSymbolType, ByVal pHeightInches As Single) As PointF()
      Select Case pSymbolType
        Case eMileStoneSymbolType.Triangle
          Return InitSymbolTriangle(pHeightInches)
        Case eMileStoneSymbolType.Square
          Return InitSymbolSquare(pHeightInches)
        Case eMileStoneSymbolType.Diamond
          Return InitSymbolDiamond(pHeightInches)
        Case eMileStoneSymbolType.Arrow
          Return InitSymbolArrow(pHeightInches)
        Case Else
          Return InitSymbolTriangle(pHeightInches)
      End Select
    End Function
    Public Function InitSymbol(ByVal pHeightInches As Single) As PointF()
      Return InitSymbol(mMileStoneSymbol, pHeightInches)
    End Function
    Public Function InitSymbol(ByVal pSymbolType As eMileStoneSymbolType) As PointF()
      Return InitSymbol(pSymbolType, mHeightInches)
    End Function
    ''' <summary>
    ''' Three points with the apex on +X and the base at X = -half. If sPixelsXPerInch were 96, 0.3
    ''' inches would give 28.8, rounded to 29, made even to 30, half 15; the points are (15,0),
    ''' (-15,-15) and (-15,15).
    ''' </summary>
    Public Function InitSymbolTriangle(ByVal pHeightInches As Single) As PointF()
      Dim tHeightPixels As Single '
      Dim tHeightPixelsDouble As Double
      Dim tHalf As Single

      tHeightPixels = (pHeightInches * sPixelsXPerInch)
      tHeightPixelsDouble = tHeightPixels
      ' Math.Round rounds halves to even, so 28.5 becomes 28 and needs no bump, while 29.5 becomes
      ' 30.
      Dim tRoundedHeightPixelsDouble As Integer = Math.Round(tHeightPixelsDouble)

      If tRoundedHeightPixelsDouble Mod 2 <> 0 Then
        'Add 1 pixel to height to eliminate offset error for odd height
        tRoundedHeightPixelsDouble += 1
      End If

      tHalf = CSng(tRoundedHeightPixelsDouble / 2)

      Dim pPath(2) As PointF
      pPath(0) = New PointF(tHalf, 0) 'Top
      pPath(1) = New PointF(-tHalf, -tHalf)    'Bottom, left (opposite, vert)
      pPath(2) = New PointF(-tHalf, tHalf)    'Bottom, left (adjacent, Horiz)
      Return pPath
    End Function
    ''' <summary>
    ''' Axis-aligned square with its corners at plus or minus half the even pixel height; a height
    ''' of 30 gives corners at (±15, ±15).
    ''' </summary>
    Public Function InitSymbolSquare(ByVal pHeightInches As Single) As PointF()
      Dim tHeightPixels As Single '
      Dim tHeightPixelsDouble As Double
      Dim tHalf As Single

      tHeightPixels = (pHeightInches * sPixelsXPerInch)
      tHeightPixelsDouble = tHeightPixels
      Dim tRoundedHeightPixelsDouble As Integer = Math.Round(tHeightPixelsDouble)

      If tRoundedHeightPixelsDouble Mod 2 <> 0 Then
        'Add 1 pixel to height to eliminate offset error for odd height
        tRoundedHeightPixelsDouble += 1
      End If

      tHalf = CSng(tRoundedHeightPixelsDouble / 2)

      Dim pPath(3) As PointF
      pPath(0) = New PointF(tHalf, tHalf)    'Top Right
      pPath(1) = New PointF(tHalf, -tHalf)   'Bottom, right
      pPath(2) = New PointF(-tHalf, -tHalf)   'Bottom, Left
      pPath(3) = New PointF(-tHalf, tHalf)   'Top, Left
      Return pPath
    End Function
    ''' <summary>
    ''' Diamond twice as wide as it is tall: the side points sit a full height from the centre and
    ''' the top and bottom points half a height. A height of 30 gives (30,0), (0,-15), (-30,0),
    ''' (0,15).
    ''' </summary>
    Public Function InitSymbolDiamond(ByVal pHeightInches As Single) As PointF()
      Dim tHeightPixels As Single '
      Dim tHeightPixelsDouble As Double
      Dim tHalf As Single

      tHeightPixels = (pHeightInches * sPixelsXPerInch)
      tHeightPixelsDouble = tHeightPixels
      Dim tRoundedHeightPixelsDouble As Integer = Math.Round(tHeightPixelsDouble)

      If tRoundedHeightPixelsDouble Mod 2 <> 0 Then
        'Add 1 pixel to height to eliminate offset error for odd height
        tRoundedHeightPixelsDouble += 1
      End If

      tHalf = CSng(tRoundedHeightPixelsDouble / 2)

      '       1
      '   2       0(this is the center of the path)
      '       3

      Dim pPath(3) As PointF
      pPath(0) = New PointF(tRoundedHeightPixelsDouble, 0)  'Earliest
      pPath(1) = New PointF(0, -tHalf)  'Bottom
      pPath(2) = New PointF(-tRoundedHeightPixelsDouble, 0)  'Latest
      pPath(3) = New PointF(0, tHalf)  'Top
      Return pPath
    End Function
    ''' <summary>
    ''' Seven-point arrow pointing along +X: a head from (half, 0) back to (0, ±half), and a shaft
    ''' half as thick as the head running back to X = -half. A height of 30 gives (15,0), (0,-15),
    ''' (0,-7.5), (-15,-7.5), (-15,7.5), (0,7.5), (0,15).
    ''' </summary>
    Public Function InitSymbolArrow(ByVal pHeightInches As Single) As PointF()
      Dim tHeightPixels As Single '
      Dim tHeightPixelsDouble As Double
      Dim tHalf As Single

      tHeightPixels = (pHeightInches * sPixelsXPerInch)
      tHeightPixelsDouble = tHeightPixels
      Dim tRoundedHeightPixelsDouble As Integer = Math.Round(tHeightPixelsDouble)

      If tRoundedHeightPixelsDouble Mod 2 <> 0 Then
        'Add 1 pixel to height to eliminate offset error for odd height
        tRoundedHeightPixelsDouble += 1
      End If

      tHalf = CSng(tRoundedHeightPixelsDouble / 2)
      Dim tQuarter As Single = tHalf / 2
      '             x
      '        y
      '    z       1   
      '        2       0(this is the center of the path)
      '    5       3
      '        4
      Dim pPath(6) As PointF
      pPath(0) = New PointF(tHalf, 0) '0  'Earliest
      pPath(1) = New PointF(0, -tHalf) '2 'Bottom
      pPath(2) = New PointF(0, -tQuarter) '1
      pPath(3) = New PointF(-tHalf, -tQuarter) 'y
      pPath(4) = New PointF(-tHalf, tQuarter) 'z
      pPath(5) = New PointF(0, tQuarter)  '2
      pPath(6) = New PointF(0, tHalf)  'Top
      Return pPath
    End Function

    ''' <summary>
    ''' Assigning a new outline immediately re-rotates it with the current angle, keeping the two
    ''' arrays consistent; the offset array is not updated.
    ''' </summary>
    Public Property MileStoneBorderPath() As PointF()
      Get
        Return mMileStoneBorderPath
      End Get
      Set(ByVal value As PointF())
        mMileStoneBorderPath = value
        mMileStoneBorderPathRotated = RotateSymbol(mRotatedRadians, mHeightInches, mMileStoneBorderPath)
      End Set
    End Property

    ''' <summary>
    ''' Copies the rotated outline and shifts every point by pSize (Width added to X, Height to Y),
    ''' placing the origin-centred symbol there. The result is also stored in
    ''' mMilestoneBorderPathRotatedOffset, and that same array is returned, so editing the returned
    ''' points edits the cached ones. The rotated outline must already exist.
    ''' </summary>
    Public Function MileStoneCenter(ByVal pSize As Size) As PointF()
      mMilestoneBorderPathRotatedOffset = CType(mMileStoneBorderPathRotated.Clone, PointF())
      For I = 0 To mMilestoneBorderPathRotatedOffset.Length - 1
        mMilestoneBorderPathRotatedOffset(I) = PointF.Add(mMilestoneBorderPathRotatedOffset(I), pSize)
      Next
      Return mMilestoneBorderPathRotatedOffset
    End Function
    ''' <summary>
    ''' Replaces the rotated outline only; the new value is not checked against the base outline or
    ''' the angle.
    ''' </summary>
    Public Property MileStoneBorderPathRotated() As PointF()
      Get
        Return mMileStoneBorderPathRotated
      End Get
      Set(ByVal value As PointF())
        mMileStoneBorderPathRotated = value
      End Set
    End Property
    
    Public Property MileStoneBorderPathRotatedOffset() As PointF()
      Get
        Return mMilestoneBorderPathRotatedOffset
      End Get
      Set(ByVal value As PointF())
        mMilestoneBorderPathRotatedOffset = value
      End Set
    End Property

    ''' <summary>
    ''' Transparency is stored as 255 minus alpha, so 55 gives an alpha of 200. Values outside 0 to
    ''' 255 make Color.FromArgb throw. The brush is recoloured in place, so mBrushFill must already
    ''' exist.
    ''' </summary>
    Public Property FillColorTransparency() As Integer
      Get
        Return mFillColorTransparency
      End Get
      Set(ByVal pValue As Integer)
        mFillColorTransparency = pValue
        mFillColor = Color.FromArgb(255 - mFillColorTransparency, mFillColor)
        mBrushFill.Color = mFillColor
        mChangesNotSaved = True
      End Set
    End Property

    ''' <summary>
    ''' The getter may first rebuild brushes and outlines when the printing mode has changed since
    ''' they were built.
    ''' </summary>
    Public Property BrushFill() As SolidBrush
      Get
        CheckPensAndBrushes()
        Return mBrushFill
      End Get
      Set(ByVal pBrush As SolidBrush)
        mBrushFill = pBrush
        mChangesNotSaved = True
      End Set
    End Property
    ''' <summary>
    ''' Starts from a defaults-initialised instance and overwrites it. The border style and brushes
    ''' are cloned and the outlines copied, so nothing mutable is shared with the source.
    ''' RotatedRadians is set before MileStoneBorderPath because that setter rotates using it; the
    ''' rotated outline is then overwritten with the source's own copy. LocationCoord is not copied,
    ''' and the setters used leave the copy marked changed.
    ''' </summary>
    Public Function Clone() As cPropertiesMileStone
      With Me
        Dim tProperties As New cPropertiesMileStone(Me.mClassName)
        With tProperties
          .MileStoneSymbol = Me.mMileStoneSymbol 
          .RotatedRadians = Me.mRotatedRadians
          .MileStoneBorderPath = CType(Me.mMileStoneBorderPath.Clone, PointF())
          .MileStoneBorderPathRotated = CType(Me.mMileStoneBorderPathRotated.Clone, PointF())
          .mDayLocation = Me.mDayLocation
          .mRowLocation = Me.mRowLocation
          .HeightInches = Me.mHeightInches
          .mBorderStyle = Me.mBorderStyle.Clone
          .mFillColor = Me.mFillColor
          .mCompleteColor = Me.mCompleteColor
          .mFillColorTransparency = Me.mFillColorTransparency
          .mBrushFill = CType(Me.mBrushFill.Clone, SolidBrush)
          .mBrushComplete = CType(Me.mBrushComplete.Clone, SolidBrush)
          .ResetPensAndBrushes()
        End With
        Return tProperties
      End With
    End Function
    ''' <summary>
    ''' Copies the same fields as Clone into this instance, but the outline arrays are taken by
    ''' reference, so both objects share them until one is replaced. The border style and brushes
    ''' are cloned. Class name and location are kept.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pMilestoneProperties As cPropertiesMileStone)
      With Me
        With pMilestoneProperties
          Me.mMileStoneSymbol = .mMileStoneSymbol
          Me.mRotatedRadians = .mRotatedRadians
          Me.mMileStoneBorderPath = .mMileStoneBorderPath
          Me.mMileStoneBorderPathRotated = .mMileStoneBorderPathRotated
          Me.mDayLocation = .mDayLocation
          Me.mRowLocation = .mRowLocation
          Me.HeightInches = .mHeightInches
          Me.mBorderStyle = .mBorderStyle.Clone
          Me.mFillColor = .mFillColor
          Me.mFillColorTransparency = .mFillColorTransparency
          Me.mCompleteColor = .mCompleteColor
          Me.mBrushFill = CType(.mBrushFill.Clone, SolidBrush)
          Me.mBrushComplete = CType(.mBrushComplete.Clone, SolidBrush)
          Me.ResetPensAndBrushes()
        End With
      End With
    End Sub

    ''' <summary>
    ''' Recolours existing brushes rather than replacing them, so brush references already handed
    ''' out keep tracking the colour fields; a missing brush is created.
    ''' </summary>
    Public Sub ResetPensAndBrushes()
      If mBrushFill Is Nothing Then
        mBrushFill = New SolidBrush(mFillColor)
      Else
        mBrushFill.Color = mFillColor
      End If
      If mBrushComplete Is Nothing Then
        mBrushComplete = New SolidBrush(mCompleteColor)
      Else
        mBrushComplete.Color = mCompleteColor
      End If
    End Sub
    ''' <summary>
    ''' Does the same as ResetPensAndBrushes, and also records whether the brushes are now for
    ''' printing or for display, which CheckPensAndBrushes relies on.
    ''' </summary>
    Public Sub UpdatePensAndBrushes()
      If sPrinting Then
        mCurrentBrushType = eBrushType.Printing
      Else
        mCurrentBrushType = eBrushType.Display
      End If

      If mBrushFill Is Nothing Then
        mBrushFill = New SolidBrush(mFillColor)
      Else
        mBrushFill.Color = mFillColor
      End If
      If mBrushComplete Is Nothing Then
        mBrushComplete = New SolidBrush(mCompleteColor)
      Else
        mBrushComplete.Color = mCompleteColor
      End If
    End Sub


    ''' <summary>
    ''' Leaves the cached outlines as they were until something rebuilds them: Load,
    ''' SetMileStoneDefaults, a printing-mode switch, or assigning MileStoneBorderPath.
    ''' </summary>
    Public Property MileStoneSymbol() As eMileStoneSymbolType
      Get
        Return mMileStoneSymbol
      End Get
      Set(ByVal pValue As eMileStoneSymbolType)
        mMileStoneSymbol = pValue
        mChangesNotSaved = True
      End Set
    End Property
    Public ReadOnly Property HalfHeightInches() As Single
      Get
        Return mHalfHeightInches
      End Get
    End Property
    ''' <summary>
    ''' Recomputes the derived fields. With sPixelsYPerInch at 96, 0.3 inches gives 28.8, which CInt
    ''' makes 29 pixels; 29 / 2 = 14.5 is rounded to even on assignment, giving 14. The outline is
    ''' not rebuilt here.
    ''' </summary>
    Public Property HeightInches() As Single
      Get
        Return mHeightInches
      End Get
      Set(ByVal value As Single)
        mHeightInches = value
        mHalfHeightInches = value / 2
        mHeightPixels = CInt(value * sPixelsYPerInch)
        mHalfHeightPixels = mHeightPixels / 2
        mChangesNotSaved = True
      End Set
    End Property
    Public ReadOnly Property HeightPixels() As Integer
      Get
        Return mHeightPixels
      End Get
    End Property
    Public ReadOnly Property HalfHeightPixels() As Integer
      Get
        Return mHalfHeightPixels
      End Get
    End Property
    Public Property BorderStyle() As cLineStyle
      Get
        CheckPensAndBrushes()
        Return mBorderStyle
      End Get
      Set(ByVal value As cLineStyle)
        mBorderStyle = value
        mChangesNotSaved = True
      End Set
    End Property
    ''' <summary>
    ''' The setter ignores the value when there is no border style but still marks the object
    ''' changed; the getter needs a border style to exist.
    ''' </summary>
    Public Property BorderWidthInches() As Single
      Get
        Return mBorderStyle.LineWidthInches
      End Get
      Set(ByVal value As Single)
        If mBorderStyle IsNot Nothing Then
          mBorderStyle.SetLineWidthInches(value, sPixelsXPerInch)
        End If
        mChangesNotSaved = True
      End Set
    End Property
    ''' <summary>
    ''' Pixels are converted to inches with the horizontal resolution, so 3 pixels at 96 per inch
    ''' gives 0.03125 inches. Nothing changes when the resolution is not positive, which avoids a
    ''' division by zero.
    ''' </summary>
    Public Property BorderWidthPixels() As Integer
      Get
        Return mBorderStyle.LineWidthPixels
      End Get
      Set(ByVal value As Integer)
        If sPixelsXPerInch > 0 Then
          If mBorderStyle IsNot Nothing Then
            mBorderStyle.SetLineWidthInches(value / sPixelsXPerInch, sPixelsXPerInch)
          End If
        End If
        mChangesNotSaved = True
      End Set
    End Property
    Public ReadOnly Property BorderWidthMM() As Single
      Get
        Return InchesToUnits(eUnitOfMeasure.Metric, mBorderStyle.LineWidthInches)
      End Get
    End Property
    ''' <summary>
    ''' Keeps the RGB of value and replaces its alpha with 255 minus the transparency, so any alpha
    ''' passed in is ignored.
    ''' </summary>
    Public Property FillColor() As Color
      Get
        Return mFillColor
      End Get
      Set(ByVal value As Color)
        mFillColor = Color.FromArgb(255 - mFillColorTransparency, value)
        mBrushFill.Color = mFillColor
        mChangesNotSaved = True
      End Set
    End Property

    ''' <summary>
    ''' The getter returns the fill colour fully opaque. The setter applies the transparency as
    ''' FillColor does but leaves ChangesNotSaved alone.
    ''' </summary>
    Public Property FillColorRGB() As Color
      Get
        Return Color.FromArgb(mFillColor.R, mFillColor.G, mFillColor.B)
      End Get
      Set(ByVal value As Color)
        mFillColor = Color.FromArgb(255 - mFillColorTransparency, value.R, value.G, value.B)
        mBrushFill.Color = mFillColor
      End Set
    End Property
    Public Property BorderColor() As Color
      Get
        Return mBorderStyle.LineColor
      End Get
      Set(ByVal value As Color)
        mBorderStyle.LineColor = value
        mChangesNotSaved = True
      End Set
    End Property

    ''' <summary>
    ''' Unlike the fill, the complete colour is stored with whatever alpha it carries.
    ''' </summary>
    Public Property CompleteColor() As Color
      Get
        Return mCompleteColor
      End Get
      Set(ByVal value As Color)
        mCompleteColor = value
        mBrushComplete.Color = mCompleteColor
        mChangesNotSaved = True
      End Set
    End Property
    ''' <summary>
    ''' The pen belongs to the border style; the mode check run first rebuilds only the brushes and
    ''' outlines, not this pen.
    ''' </summary>
    Public ReadOnly Property PenBorder() As System.Drawing.Pen
      Get
        CheckPensAndBrushes()
        Return mBorderStyle.LinePen
      End Get
    End Property
    ''' <summary>
    ''' Acts only when sPrinting disagrees with the recorded mode, so repeated calls in the same
    ''' mode do nothing. A switch recolours the brushes and rebuilds both outlines at the current
    ''' resolution. Because the rebuild goes through RotatedDegrees, an angle of -0.5 radians is
    ''' drawn as -29 degrees while mRotatedRadians stays -0.5.
    ''' </summary>
    Private Sub CheckPensAndBrushes()
      If sPrinting = True And mCurrentBrushType = eBrushType.Display Then
        'need to change brushes and pens over to printing
        UpdatePensAndBrushes()
        mMileStoneBorderPath = InitSymbol(mMileStoneSymbol, mHeightInches)
        mMileStoneBorderPathRotated = RotateSymbol(RotatedDegrees(), mHeightInches, mMileStoneBorderPath)
      Else
        If sPrinting = False And mCurrentBrushType = eBrushType.Printing Then
          'need to change brushes and pens over to display
          UpdatePensAndBrushes()
          mMileStoneBorderPath = InitSymbol(mMileStoneSymbol, mHeightInches)
          mMileStoneBorderPathRotated = RotateSymbol(RotatedDegrees(), mHeightInches, mMileStoneBorderPath)
        End If
      End If
    End Sub
    Public Property BrushComplete() As SolidBrush
      Get
        CheckPensAndBrushes()
        Return mBrushComplete
      End Get
      Set(ByVal pBrush As SolidBrush)
        mBrushComplete = pBrush
        mChangesNotSaved = True
      End Set
    End Property

    ''' <summary>
    ''' Written by Save and restored by Load; this setter and Load are the only places that can
    ''' clear it.
    ''' </summary>
    Public Property ChangesNotSaved() As Boolean
      Get
        Return mChangesNotSaved
      End Get
      Set(ByVal pChangesNotSaved As Boolean)
        mChangesNotSaved = pChangesNotSaved
      End Set
    End Property

    ''' <summary>
    ''' Controls that list this object show its class name.
    ''' </summary>
    Public Overrides Function ToString() As String
      Return mClassName
    End Function

  End Class
