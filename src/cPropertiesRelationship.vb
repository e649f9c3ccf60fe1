' Holds the drawing settings for relationship link lines on a chart: one set for screen display
' and a parallel "Print" set, each geometry value kept both in inches and in pixels, plus the link
' colors and the GDI+ pens built from them. Values arrive from My.Settings, from a
' cPropertiesChart and its LinkDefault, from a binary record read by Load, or from .NET
' serialization. They leave through Save and through the methods that write back to the chart
' defaults. Pens are never serialized: ResetPens builds them and UpdatePens refreshes them in
' place, and SetLinkGlobals then publishes the display values and pens into shared members of
' cRelationship, rounding pixel sizes to integers.
Imports System
Imports System.Runtime
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D

<Serializable()>
Public Class cPropertiesRelationship

#Region "Fields"

  ''' <summary>
  ''' Set to True by the setters of the line styles and of most inch and pixel geometry values; the
  ''' color and pen setters leave it untouched.
  ''' </summary>
  Private mChangesNotSaved As Boolean
  'Link
  Private mLinkLineStyle As cLineStyle
  ''' <summary>
  ''' Each geometry value is stored twice. The Inches setter also recomputes the Pixels field from
  ''' the current pixels-per-inch, while a Pixels setter changes only the pixel field, so the pair
  ''' can drift apart; Save and Load carry both halves as they are.
  ''' </summary>
  Private mLinkOffsetFromTaskTopInches As Single
  Private mLinkOffsetFromTaskTopPixels As Single
  Private mLinkOffsetFromTaskBottomInches As Single
  Private mLinkOffsetFromTaskBottomPixels As Single
  Private mLinkLineUpOverOffsetInches As Single
  Private mLinkLineUpOverOffsetPixels As Single
  Private mLinkLineArrowSizeInches As Single
  Private mLinkLineArrowSizePixels As Single
  Private mLinkLineHandleSizeInches As Single
  Private mLinkLineHandleSizePixels As Single
  ''' <summary>
  ''' When set through the LinkLineChamferEnable property, the flag is also copied to cRelationship
  ''' at once; direct writes to this field wait for SetLinkGlobals.
  ''' </summary>
  Private mLinkLineChamferEnable As Boolean
  Private mLinkLineChamferSizeInches As Single
  Private mLinkLineChamferSizePixels As Single
  'Link Colors
  Private mLinkPredecessorColor As Color
  Private mLinkSuccessorColor As Color
  Private mLinkLineSelectedColor As Color
  Private mLinkLineCriticalColor As Color
  Private mLinkLineHandleSelectedColor As Color
  'Link Pens

  <NonSerialized()> Private mPenLinkHandle As Pen
  ''' <summary>
  ''' Pens wrap GDI+ handles and are excluded from serialization; OnDeserialized rebuilds them
  ''' through ResetPens from the restored colors and line style width.
  ''' </summary>
  <NonSerialized()> Private mPenLinkSelected As Pen
  <NonSerialized()> Private mPenLinkCritical As Pen
  <NonSerialized()> Private mPenLinkHandleSelected As Pen
  <NonSerialized()> Private mPenLinkPredecessor As Pen
  <NonSerialized()> Private mPenLinkSuccessor As Pen
  'Extract Link
  Private mPrintLinkLineStyle As cLineStyle
  ''' <summary>
  ''' The print set mirrors the display geometry but has no chamfer values and no colors of its own;
  ''' its line pen lives inside mPrintLinkLineStyle.
  ''' </summary>
  Private mPrintLinkOffsetFromTaskTopInches As Single
  Private mPrintLinkOffsetFromTaskTopPixels As Single
  Private mPrintLinkOffsetFromTaskBottomInches As Single
  Private mPrintLinkOffsetFromTaskBottomPixels As Single
  Private mPrintLinkLineUpOverOffsetInches As Single
  Private mPrintLinkLineUpOverOffsetPixels As Single
  Private mPrintLinkLineArrowSizeInches As Single
  Private mPrintLinkLineArrowSizePixels As Single
  Private mPrintLinkLineHandleSizeInches As Single
  Private mPrintLinkLineHandleSizePixels As Single

#End Region

  ''' <summary>
  ''' Builds display and print defaults from My.Settings colors and fixed inch sizes. Example: with
  ''' 96 pixels per inch vertically, the 0.15 inch up-over offset becomes 14.4 pixels and the 0.06
  ''' inch arrow becomes 5.76 pixels.
  ''' </summary>
  Public Sub New()

    With My.Settings
      'Link Colors
      mLinkPredecessorColor = .ColorChartPredecessor
      mLinkSuccessorColor = .ColorChartSuccessor
      mLinkLineSelectedColor = .ColorChartLinkSelected
      mLinkLineCriticalColor = .ColorChartCriticalTask
      mLinkLineHandleSelectedColor = Color.SkyBlue

      ' These go through the properties rather than the fields so that the matching pixel fields
      ' are filled in as well.
      LinkOffsetFromTaskTopInches = 0.02
      LinkOffsetFromTaskBottomInches = 0.02
      LinkLineUpOverOffsetInches = 0.15
      LinkLineArrowSizeInches = 0.06
      mLinkLineChamferEnable = True
      LinkLineChamferSizeInches = 0.05
      LinkLineHandleSizeInches = 0.05
      ' Both line styles must exist before ResetPens runs, because ResetPens sizes the
      ' predecessor, successor and handle pens from the display style's pixel width and sets caps
      ' on both styles' pens.
      mLinkLineStyle = New cLineStyle(.ColorChartLinkLine, 0.03, DashStyle.Dash, sPixelsXPerInch)

      PrintLinkOffsetFromTaskTopInches = 0.02
      PrintLinkOffsetFromTaskBottomInches = 0.02
      PrintLinkLineUpOverOffsetInches = 0.15
      PrintLinkLineArrowSizeInches = 0.04
      PrintLinkLineHandleSizeInches = 0.05
      mPrintLinkLineStyle = New cLineStyle(.ColorChartLinkLine, 0.01, DashStyle.Solid, sPixelsXPerInch)

      ResetPens()
    End With
  End Sub

  ''' <summary>
  ''' Seeds every value from the chart-wide defaults. Unlike the parameterless constructor, this one
  ''' does not call ResetPens: only the handle pen is taken over from the defaults, and the other
  ''' pens stay Nothing until UpdatePens finds a missing pen and calls ResetPens.
  ''' </summary>
  Public Sub New(ByVal pDefaultProperties As cPropertiesChart)
    'Copy everything to this instance in a 'New(Me) for a New cPropertiesRelationship.

    LoadDefaultProperties(pDefaultProperties)

  End Sub

  <OnDeserializing()>
  Private Sub OnDeserializing(context As StreamingContext)
    If DebugLevel1 > 3 Then
      Dim msg As String = "....>OnDeserializing cPropertiesRelationship"
      LogMessage(LogFileName, msg)
    End If
  End Sub

  <OnDeserialized()>
  Private Sub OnDeserialized(context As StreamingContext)
    If DebugLevel1 > 3 Then
      Dim msg As String = "....>OnDeserialized cPropertiesRelationship"
      LogMessage(LogFileName, msg)
    End If

    ' An empty critical color is replaced by the project chart's critical path color before the
    ' pens are rebuilt, so the critical pen is never created with an empty color.
    If mLinkLineCriticalColor.IsEmpty Then
      mLinkLineCriticalColor = CasProj.PropertiesChart.CriticalPathColor
    End If

    ' Pens were skipped during serialization, so they are recreated here from the restored colors
    ' and styles.
    ResetPens()
  End Sub

#Region "Save and Load"

  ''' <summary>
  ''' Writes one fixed-layout record: the type byte, the display line style, thirteen display
  ''' geometry values, five colors, the print line style, ten print geometry values and a closing
  ''' Int32 marker. Load reads the same fields in the same order, so a field added here must be
  ''' added at the same position there. On an exception it shows a message box and returns False,
  ''' and a partly written record stays in the stream.
  ''' </summary>
  Public Function Save(pBF As BinaryWriter) As Boolean
    Try
      With pBF
        ' This byte is the record type. Load accepts only 15 and rejects anything else before
        ' reading further.
        .Write(CByte(eRecordType.recPropertiesLink))
        SaveLineStyle(pBF, mLinkLineStyle)
        .Write(mLinkOffsetFromTaskTopInches)
        .Write(mLinkOffsetFromTaskTopPixels)
        .Write(mLinkOffsetFromTaskBottomInches)
        .Write(mLinkOffsetFromTaskBottomPixels)
        .Write(mLinkLineUpOverOffsetInches)
        .Write(mLinkLineUpOverOffsetPixels)
        .Write(mLinkLineArrowSizeInches)
        .Write(mLinkLineArrowSizePixels)
        .Write(mLinkLineHandleSizeInches)
        .Write(mLinkLineHandleSizePixels)
        .Write(mLinkLineChamferEnable)
        .Write(mLinkLineChamferSizeInches)
        .Write(mLinkLineChamferSizePixels)

        ' ToArgb packs alpha, red, green and blue into one Int32 per color; Load reads the five
        ' colors back in this same order.
        .Write(mLinkPredecessorColor.ToArgb)
        .Write(mLinkSuccessorColor.ToArgb)
        .Write(mLinkLineSelectedColor.ToArgb)
        .Write(mLinkLineCriticalColor.ToArgb)
        .Write(mLinkLineHandleSelectedColor.ToArgb)

        SaveLineStyle(pBF, mPrintLinkLineStyle)
        .Write(mPrintLinkOffsetFromTaskTopInches)
        .Write(mPrintLinkOffsetFromTaskTopPixels)
        .Write(mPrintLinkOffsetFromTaskBottomInches)
        .Write(mPrintLinkOffsetFromTaskBottomPixels)
        .Write(mPrintLinkLineUpOverOffsetInches)
        .Write(mPrintLinkLineUpOverOffsetPixels)
        .Write(mPrintLinkLineArrowSizeInches)
        .Write(mPrintLinkLineArrowSizePixels)
        .Write(mPrintLinkLineHandleSizeInches)
        .Write(mPrintLinkLineHandleSizePixels)
        ' Closing marker that Load checks only for files whose build number is 126 or later.
        .Write(CInt(eEndRecordType.recPropertiesLink))
      End With
    Catch ex As Exception
      MsgBox("Error Saving Relationship Properties:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Returns False without raising on an unknown type byte, a separator mismatch or any read error.
  ''' Errors are logged only when the debug level is above 2.
  ''' </summary>
  Public Function Load(pProject As cDalreliaProject, pBF As BinaryReader) As Boolean
    With pBF
      Try

        ' The type byte is read before anything else; if it is not recPropertiesLink, the method
        ' returns without reading further.
        Dim lRecordType As Byte = .ReadByte

        If lRecordType = eRecordType.recPropertiesLink Then
          ' Fields are assigned as they are read, so a read failure partway through leaves this
          ' instance holding a mix of loaded and earlier values; the pens are not rebuilt here.
          mLinkLineStyle = LoadLineStyle(pProject, pBF)
          mLinkOffsetFromTaskTopInches = .ReadSingle
          mLinkOffsetFromTaskTopPixels = .ReadSingle
          mLinkOffsetFromTaskBottomInches = .ReadSingle
          mLinkOffsetFromTaskBottomPixels = .ReadSingle
          mLinkLineUpOverOffsetInches = .ReadSingle
          mLinkLineUpOverOffsetPixels = .ReadSingle
          mLinkLineArrowSizeInches = .ReadSingle
          mLinkLineArrowSizePixels = .ReadSingle
          mLinkLineHandleSizeInches = .ReadSingle
          mLinkLineHandleSizePixels = .ReadSingle
          mLinkLineChamferEnable = .ReadBoolean
          mLinkLineChamferSizeInches = .ReadSingle
          mLinkLineChamferSizePixels = .ReadSingle

          ' Colors come after the thirteen display geometry values and before the print line
          ' style, matching the write order in Save.
          mLinkPredecessorColor = LoadColor(pBF)
          mLinkSuccessorColor = LoadColor(pBF)
          mLinkLineSelectedColor = LoadColor(pBF)
          mLinkLineCriticalColor = LoadColor(pBF)
          mLinkLineHandleSelectedColor = LoadColor(pBF)

          mPrintLinkLineStyle = LoadLineStyle(pProject, pBF)
          mPrintLinkOffsetFromTaskTopInches = .ReadSingle
          mPrintLinkOffsetFromTaskTopPixels = .ReadSingle
          mPrintLinkOffsetFromTaskBottomInches = .ReadSingle
          mPrintLinkOffsetFromTaskBottomPixels = .ReadSingle
          mPrintLinkLineUpOverOffsetInches = .ReadSingle
          mPrintLinkLineUpOverOffsetPixels = .ReadSingle
          mPrintLinkLineArrowSizeInches = .ReadSingle
          mPrintLinkLineArrowSizePixels = .ReadSingle
          mPrintLinkLineHandleSizeInches = .ReadSingle
          mPrintLinkLineHandleSizePixels = .ReadSingle

          If DebugLevel1 > 2 Then
            Dim msg As String = "Loaded Properties Relationship"
            LogMessage(LogFileName, msg)
          End If


          ' Files from builds before 126 end the record right after the last print value, so the
          ' closing marker is read and compared only for newer files. A mismatch shows a message
          ' box and returns False even though every field has already been overwritten.
          If pProject.sLoadFileVersion.Build >= 126 Then
            Dim RecordSeparator As Integer = .ReadInt32
            If RecordSeparator <> eEndRecordType.recPropertiesLink Then
              MsgBox("Error Reading Relationship Properties Record")
              Return False
            End If
          End If
          Return True
        End If

        ' Only the type byte has been consumed at this point, and the rest of the record is left
        ' unread in the stream.
        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertiesRelationship - Invalid Record")
        Return False

      Catch ex As Exception
        If DebugLevel1 > 2 Then
          LogMessage(LogFileName, "Load cPropertiesRelationship - " & ex.Message)
        End If
        Return False
      End Try
    End With

  End Function

#End Region

#Region "Public Properties"

  ''' <summary>
  ''' Setting this also updates the shared cRelationship flag immediately, without waiting for
  ''' SetLinkGlobals.
  ''' </summary>
  Public Property LinkLineChamferEnable As Boolean
    Get
      Return mLinkLineChamferEnable
    End Get
    Set(value As Boolean)
      mLinkLineChamferEnable = value
      cRelationship.sLinkLineChamferEnable = value
    End Set
  End Property

  ''' <summary>
  ''' Converts with the horizontal pixels-per-inch. Example: 0.05 inch at 96 gives 4.8 pixels, which
  ''' SetLinkGlobals rounds to 5. There is no Pixels setter, so only this setter and Load change the
  ''' pixel field.
  ''' </summary>
  Public Property LinkLineChamferSizeInches As Single
    Get
      Return mLinkLineChamferSizeInches
    End Get
    Set(value As Single)
      mLinkLineChamferSizeInches = value
      mLinkLineChamferSizePixels = mLinkLineChamferSizeInches * sPixelsXPerInch
    End Set
  End Property
  Public ReadOnly Property LinkLineChamferSizePixels As Single
    Get
      Return mLinkLineChamferSizePixels
    End Get
  End Property

  Public Property LinkLineStyle As cLineStyle
    Get
      Return mLinkLineStyle
    End Get
    Set(value As cLineStyle)
      mLinkLineStyle = value
      mChangesNotSaved = True
    End Set
  End Property

  ''' <summary>
  ''' The top and bottom offsets, the up-over offset and the arrow size convert with the vertical
  ''' pixels-per-inch; the handle and chamfer sizes use the horizontal one.
  ''' </summary>
  Public Property LinkOffsetFromTaskTopInches As Single
    Get
      Return mLinkOffsetFromTaskTopInches
    End Get
    Set(value As Single)
      mLinkOffsetFromTaskTopInches = value
      mLinkOffsetFromTaskTopPixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property LinkOffsetFromTaskTopPixels As Single
    Get
      Return mLinkOffsetFromTaskTopPixels
    End Get
    Set(value As Single)
      mLinkOffsetFromTaskTopPixels = value
      mChangesNotSaved = True
    End Set
  End Property

  Public Property LinkOffsetFromTaskBottomInches As Single
    Get
      Return mLinkOffsetFromTaskBottomInches
    End Get
    Set(value As Single)
      mLinkOffsetFromTaskBottomInches = value
      mLinkOffsetFromTaskBottomPixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property LinkOffsetFromTaskBottomPixels As Single
    Get
      Return mLinkOffsetFromTaskBottomPixels
    End Get
    Set(value As Single)
      mLinkOffsetFromTaskBottomPixels = value
      mChangesNotSaved = True
    End Set
  End Property

  ''' <summary>
  ''' Example: 0.15 inch at 96 pixels per inch gives 14.4 pixels, which CInt in SetLinkGlobals turns
  ''' into 14.
  ''' </summary>
  Public Property LinkLineUpOverOffsetInches As Single
    Get
      Return mLinkLineUpOverOffsetInches
    End Get
    Set(value As Single)
      mLinkLineUpOverOffsetInches = value
      mLinkLineUpOverOffsetPixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property

  Public Property LinkLineUpOverOffsetPixels As Single
    Get
      Return mLinkLineUpOverOffsetPixels
    End Get
    Set(value As Single)
      mLinkLineUpOverOffsetPixels = value
      mChangesNotSaved = True
    End Set
  End Property

  ''' <summary>
  ''' Example: 0.06 inch at 96 pixels per inch gives 5.76 pixels. SetLinkGlobals rounds this to 6
  ''' for sTriHeight but passes the unrounded value to sLinkLineArrowSizePixels.
  ''' </summary>
  Public Property LinkLineArrowSizeInches As Single
    Get
      Return mLinkLineArrowSizeInches
    End Get
    Set(value As Single)
      mLinkLineArrowSizeInches = value
      mLinkLineArrowSizePixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property

  Public Property LinkLineArrowSizePixels As Single
    Get
      Return mLinkLineArrowSizePixels
    End Get
    Set(value As Single)
      mLinkLineArrowSizePixels = value
      mChangesNotSaved = True
    End Set
  End Property

  Public Property LinkLineHandleSizeInches() As Single
    Get
      Return mLinkLineHandleSizeInches
    End Get
    Set(value As Single)
      mLinkLineHandleSizeInches = value
      mLinkLineHandleSizePixels = value * sPixelsXPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property LinkLineHandleSizePixels() As Single
    Get
      Return mLinkLineHandleSizePixels
    End Get
    Set(value As Single)
      mLinkLineHandleSizePixels = value
      mChangesNotSaved = True
    End Set
  End Property


  ''' <summary>
  ''' The color setters only store the value; pens keep their old color until UpdatePens or
  ''' ResetPens runs.
  ''' </summary>
  Public Property LinkPredecessorColor As Color
    Get
      Return mLinkPredecessorColor
    End Get
    Set(value As Color)
      mLinkPredecessorColor = value
    End Set
  End Property

  Public Property LinkSuccessorColor As Color
    Get
      Return mLinkSuccessorColor
    End Get
    Set(value As Color)
      mLinkSuccessorColor = value
    End Set
  End Property

  Public Property LinkLineSelectedColor As Color
    Get
      Return mLinkLineSelectedColor
    End Get
    Set(value As Color)
      mLinkLineSelectedColor = value
    End Set
  End Property

  Public Property LinkLineCriticalColor As Color
    Get
      Return mLinkLineCriticalColor
    End Get
    Set(value As Color)
      mLinkLineCriticalColor = value
    End Set
  End Property

  Public Property LinkLineHandleSelectedColor As Color
    Get
      Return mLinkLineHandleSelectedColor
    End Get
    Set(value As Color)
      mLinkLineHandleSelectedColor = value
    End Set
  End Property

  'Pens
  Public Property PenLinkHandle As Pen
    Get
      Return mPenLinkHandle
    End Get
    Set(value As Pen)
      mPenLinkHandle = value
    End Set
  End Property
  ''' <summary>
  ''' Like the other pen properties, this hands out and stores the Pen object itself, so changing a
  ''' returned pen changes the one this instance draws with, and also the one cRelationship uses
  ''' after SetLinkGlobals.
  ''' </summary>
  Public Property PenLinkSelected As Pen
    Get
      Return mPenLinkSelected
    End Get
    Set(value As Pen)
      mPenLinkSelected = value
    End Set
  End Property

  Public Property PenLinkCritical As Pen
    Get
      Return mPenLinkCritical
    End Get
    Set(value As Pen)
      mPenLinkCritical = value
    End Set
  End Property
  Public Property PenLinkHandleSelected As Pen
    Get
      Return mPenLinkHandleSelected
    End Get
    Set(value As Pen)
      mPenLinkHandleSelected = value
    End Set
  End Property
  Public Property PenLinkPredecessor As Pen
    Get
      Return mPenLinkPredecessor
    End Get
    Set(value As Pen)
      mPenLinkPredecessor = value
    End Set
  End Property

  Public Property PenLinkSuccessor As Pen
    Get
      Return mPenLinkSuccessor
    End Get
    Set(value As Pen)
      mPenLinkSuccessor = value
    End Set
  End Property

  'Extract Link
  Public Property PrintLinkLineStyle As cLineStyle
    Get
      Return mPrintLinkLineStyle
    End Get
    Set(value As cLineStyle)
      mPrintLinkLineStyle = value
      mChangesNotSaved = True
    End Set
  End Property
  ''' <summary>
  ''' In the print set, the offsets and the up-over offset use the vertical pixels-per-inch, while
  ''' the arrow and handle sizes use the horizontal one.
  ''' </summary>
  Public Property PrintLinkOffsetFromTaskTopInches As Single
    Get
      Return mPrintLinkOffsetFromTaskTopInches
    End Get
    Set(value As Single)
      mPrintLinkOffsetFromTaskTopInches = value
      mPrintLinkOffsetFromTaskTopPixels = value * sPixelsYPerInch
    End Set
  End Property
  Public Property PrintLinkOffsetFromTaskTopPixels As Single
    Get
      Return mPrintLinkOffsetFromTaskTopPixels
    End Get
    Set(value As Single)
      mPrintLinkOffsetFromTaskTopPixels = value
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkOffsetFromTaskBottomInches As Single
    Get
      Return mPrintLinkOffsetFromTaskBottomInches
    End Get
    Set(value As Single)
      mPrintLinkOffsetFromTaskBottomInches = value
      mPrintLinkOffsetFromTaskBottomPixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkOffsetFromTaskBottomPixels As Single
    Get
      Return mPrintLinkOffsetFromTaskBottomPixels
    End Get
    Set(value As Single)
      mPrintLinkOffsetFromTaskBottomPixels = value
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineUpOverOffsetInches As Single
    Get
      Return mPrintLinkLineUpOverOffsetInches
    End Get
    Set(value As Single)
      mPrintLinkLineUpOverOffsetInches = value
      mPrintLinkLineUpOverOffsetPixels = value * sPixelsYPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineUpOverOffsetPixels As Single
    Get
      Return mPrintLinkLineUpOverOffsetPixels
    End Get
    Set(value As Single)
      mPrintLinkLineUpOverOffsetPixels = value
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineArrowSizeInches As Single
    Get
      Return mPrintLinkLineArrowSizeInches
    End Get
    Set(value As Single)
      mPrintLinkLineArrowSizeInches = value
      mPrintLinkLineArrowSizePixels = value * sPixelsXPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineArrowSizePixels As Single
    Get
      Return mPrintLinkLineArrowSizePixels
    End Get
    Set(value As Single)
      mPrintLinkLineArrowSizePixels = value
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineHandleSizeInches As Single
    Get
      Return mPrintLinkLineHandleSizeInches
    End Get
    Set(value As Single)
      mPrintLinkLineHandleSizeInches = value
      mPrintLinkLineHandleSizePixels = value * sPixelsXPerInch
      mChangesNotSaved = True
    End Set
  End Property
  Public Property PrintLinkLineHandleSizePixels As Single
    Get
      Return mPrintLinkLineHandleSizePixels
    End Get
    Set(value As Single)
      mPrintLinkLineHandleSizePixels = value
      mChangesNotSaved = True
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Starts from a parameterless instance, so any value not assigned below keeps its My.Settings
  ''' default. Order matters here: for the up-over offsets and the print arrow and handle sizes, the
  ''' Inches setter runs first and recomputes pixels, then the Pixels setter restores the source's
  ''' exact pixel value. The top and bottom offsets copy only inches, so their pixels are recomputed
  ''' from the current resolution.
  ''' </summary>
  Public Function Clone() As cPropertiesRelationship
    'Copy everything to this instance in a 'New(Me) for a New cPropertiesRelationship.
    Dim Cloned As New cPropertiesRelationship
    With Cloned
      .LinkLineCriticalColor = mLinkLineCriticalColor

      .LinkLineArrowSizeInches = mLinkLineArrowSizeInches
      .LinkLineHandleSizeInches = mLinkLineHandleSizeInches
      .LinkPredecessorColor = mLinkPredecessorColor
      .LinkSuccessorColor = mLinkSuccessorColor
      ' Line styles are cloned so that the copy can change its styles without touching this
      ' instance's styles.
      .LinkLineStyle = mLinkLineStyle.Clone
      .PenLinkHandle = mPenLinkHandle

      .LinkLineUpOverOffsetInches = mLinkLineUpOverOffsetInches
      .LinkLineUpOverOffsetPixels = mLinkLineUpOverOffsetPixels
      .LinkOffsetFromTaskBottomInches = mLinkOffsetFromTaskBottomInches
      .LinkOffsetFromTaskTopInches = mLinkOffsetFromTaskTopInches

      .LinkLineChamferEnable = mLinkLineChamferEnable
      .LinkLineChamferSizeInches = mLinkLineChamferSizeInches

      .PrintLinkLineArrowSizeInches = mPrintLinkLineArrowSizeInches
      .PrintLinkLineArrowSizePixels = mPrintLinkLineArrowSizePixels
      .PrintLinkLineHandleSizeInches = mPrintLinkLineHandleSizeInches
      .PrintLinkLineHandleSizePixels = mPrintLinkLineHandleSizePixels
      .PrintLinkLineStyle = mPrintLinkLineStyle.Clone
      .PrintLinkLineUpOverOffsetInches = mPrintLinkLineUpOverOffsetInches
      .PrintLinkLineUpOverOffsetPixels = mPrintLinkLineUpOverOffsetPixels
      .PrintLinkOffsetFromTaskBottomInches = mPrintLinkOffsetFromTaskBottomInches
      .PrintLinkOffsetFromTaskTopInches = mPrintLinkOffsetFromTaskTopInches
      ' ResetPens gives the clone its own new Pen objects, built from the copied colors and
      ' styles, and replaces the handle pen assigned above.
      .ResetPens()
    End With
    Return Cloned
  End Function

#Region "Load Defaults"

  ''' <summary>
  ''' Display values are loaded first, then print values. Both read the same LinkDefault geometry,
  ''' so a fresh instance starts with print offsets, arrow size and handle size equal to the display
  ''' ones; only the line styles differ.
  ''' </summary>
  Private Sub LoadDefaultProperties(pDefaultProperties As cPropertiesChart)
    LoadDefaultDisplayProperties(pDefaultProperties)
    LoadDefaultPrintProperties(pDefaultProperties)
  End Sub

  Private Sub LoadDefaultDisplayProperties(pDefaultProperties As cPropertiesChart)
    'Load these from the pFromTaskpropertiesChart
    With pDefaultProperties
      mLinkLineCriticalColor = .CriticalPathColor
      mLinkPredecessorColor = .PredecessorColor
      mLinkSuccessorColor = .SuccessorColor
      mLinkLineSelectedColor = .SelectedLinkColor
    End With

    'Load these from the DefaultLinkProperties
    With pDefaultProperties.LinkDefault
      LinkOffsetFromTaskTopInches = .LinkOffsetFromTaskTopInches
      LinkOffsetFromTaskBottomInches = .LinkOffsetFromTaskBottomInches
      LinkLineUpOverOffsetInches = .LinkLineUpOverOffsetInches
      LinkLineArrowSizeInches = .LinkLineArrowSizeInches
      LinkLineHandleSizeInches = .LinkLineHandleSizeInches
      ' The style is cloned, but the handle pen on the next line is shared with the defaults
      ' object, so later in-place width or color changes to it are seen by both.
      mLinkLineStyle = .LinkLineStyle.Clone 'Linkclone
      mPenLinkHandle = .PenLinkHandle
      mLinkLineChamferEnable = .LinkLineChamferEnable
      LinkLineChamferSizeInches = .LinkLineChamferSizeInches
    End With
  End Sub

  Private Sub LoadDefaultPrintProperties(pDefaultProperties As cPropertiesChart)
    'Load these from the pFromTaskpropertiesChart
    With pDefaultProperties.LinkDefault
      PrintLinkOffsetFromTaskTopInches = .LinkOffsetFromTaskTopInches
      PrintLinkOffsetFromTaskBottomInches = .LinkOffsetFromTaskBottomInches
      PrintLinkLineUpOverOffsetInches = .LinkLineUpOverOffsetInches
      PrintLinkLineArrowSizeInches = .LinkLineArrowSizeInches
      PrintLinkLineHandleSizeInches = .LinkLineHandleSizeInches
      mPrintLinkLineStyle = .PrintLinkLineStyle.Clone 'Linkclone
    End With
  End Sub

#End Region

  ''' <summary>
  ''' Both calls write to the same LinkDefault geometry fields, and the print call runs second.
  ''' After this method, those shared offsets and arrow and handle sizes therefore hold the print
  ''' values; only the chamfer settings and the display line style keep the display values.
  ''' </summary>
  Public Sub SavePropertiesToDefault(pDefaultProperties As cPropertiesChart)
    'Move Properties from this instance to the pDefaultPropertiesChart. The 1st one is for display.
    SaveDisplayPropertiesToDefault(pDefaultProperties)


    'The second one is for extract.
    SavePrintPropertiesToDefault(pDefaultProperties)
  End Sub

  Public Sub SavePrintPropertiesToDefault(pDefaultProperties As cPropertiesChart)

    With pDefaultProperties.LinkDefault
      .LinkOffsetFromTaskTopInches = mPrintLinkOffsetFromTaskTopInches
      .LinkOffsetFromTaskBottomInches = mPrintLinkOffsetFromTaskBottomInches
      .LinkLineUpOverOffsetInches = mPrintLinkLineUpOverOffsetInches
      .LinkLineArrowSizeInches = mPrintLinkLineArrowSizeInches
      .LinkLineHandleSizeInches = mPrintLinkLineHandleSizeInches
      ' Unlike the load path, which clones, this gives the defaults the same cLineStyle object
      ' that this instance uses, then refreshes its pen from its own color, width and dash style.
      .PrintLinkLineStyle = mPrintLinkLineStyle
      .PrintLinkLineStyle.UpdatePen(mPrintLinkLineStyle.LineColor, mPrintLinkLineStyle.LineWidthInches, mPrintLinkLineStyle.LineDashStyle)

    End With

  End Sub

  ''' <summary>
  ''' Resets every value from a chart properties object using fixed inch sizes; for example, the
  ''' arrow size becomes 0.04 inch, which is 3.84 pixels at 96 pixels per inch. Both line styles are
  ''' rebuilt at 0.03 inch, dashed, in the chart link color before ResetPens, which needs them.
  ''' </summary>
  Public Sub SetDefaults(pPropertiesChart As cPropertiesChart)
    With pPropertiesChart
      'Relationship
      mLinkPredecessorColor = .PredecessorColor
      mLinkSuccessorColor = .SuccessorColor
      mLinkLineSelectedColor = .SelectedLinkColor
      mLinkLineCriticalColor = .CriticalPathColor
      mLinkLineHandleSelectedColor = Color.SkyBlue

      LinkOffsetFromTaskTopInches = 0.02
      LinkOffsetFromTaskBottomInches = 0.02
      LinkLineUpOverOffsetInches = 0.15
      LinkLineArrowSizeInches = 0.04
      mLinkLineChamferEnable = True
      LinkLineChamferSizeInches = 0.05
      LinkLineHandleSizeInches = 0.05
      mLinkLineStyle = New cLineStyle(.LinkLineColor, 0.03, DashStyle.Dash, sPixelsXPerInch)

      PrintLinkOffsetFromTaskTopInches = 0.02
      PrintLinkOffsetFromTaskBottomInches = 0.02
      PrintLinkLineUpOverOffsetInches = 0.15
      PrintLinkLineArrowSizeInches = 0.04
      PrintLinkLineHandleSizeInches = 0.05
      mPrintLinkLineStyle = New cLineStyle(.LinkLineColor, 0.03, DashStyle.Dash, sPixelsXPerInch)

    End With
    ResetPens()
  End Sub

  ''' <summary>
  ''' Copies the display values into shared members of cRelationship, rounding integer pixel values
  ''' with CInt. Example: a 0.05 inch handle at 96 pixels per inch is 4.8 pixels, giving a size of
  ''' 5, a half size of 5 \ 2 = 2 and a double size of 10. The pens must already be built, because
  ''' the selected pen's color is read.
  ''' </summary>
  Public Sub SetLinkGlobals()
    cRelationship.sTriHeight = CInt(mLinkLineArrowSizePixels)
    cRelationship.sLinkLineHandleSizePixels = CInt(mLinkLineHandleSizePixels)
    cRelationship.sLinkLineHandleHalfSizePixels = cRelationship.sLinkLineHandleSizePixels \ 2
    cRelationship.sLinkLineHandle2xSizePixels = cRelationship.sLinkLineHandleSizePixels * 2

    cRelationship.sLinkLineArrowSizePixels = mLinkLineArrowSizePixels
    cRelationship.sLinkLineArrow2xSizePixels = mLinkLineArrowSizePixels * 2

    cRelationship.sLinkOffsetFromTaskBottomPixels = CInt(mLinkOffsetFromTaskBottomPixels)
    cRelationship.sLinkOffsetFromTaskTopPixels = CInt(mLinkOffsetFromTaskTopPixels)
    cRelationship.sLinkLineUpOverOffsetPixels = CInt(mLinkLineUpOverOffsetPixels)

    cRelationship.sPenLinkLine = mLinkLineStyle.LinePen
    ' The brushes are created once and afterwards only recolored, so repeated calls do not
    ' allocate new brushes.
    If cRelationship.sBrushLinkLine Is Nothing Then
      cRelationship.sBrushLinkLine = New SolidBrush(mLinkLineStyle.LineColor)
    Else
      cRelationship.sBrushLinkLine.Color = mLinkLineStyle.LineColor
    End If
    ' Except for the offset pen, pens are shared by reference, so in-place changes made later by
    ' UpdatePens reach cRelationship without another call. ResetPens creates new objects, however,
    ' so SetLinkGlobals must run again after it.
    cRelationship.sPenLinkHandle = mPenLinkHandle
    ' This is the only pen owned here: the previous one is disposed, and a fresh clone of the line
    ' pen is made at twice the width, with a round end cap and a dotted dash.
    If cRelationship.sPenLinkLineOffset IsNot Nothing Then cRelationship.sPenLinkLineOffset.Dispose()
    cRelationship.sPenLinkLineOffset = CType(mLinkLineStyle.LinePen.Clone, Pen)
    cRelationship.sPenLinkLineOffset.Width = mLinkLineStyle.LinePen.Width * 2
    cRelationship.sPenLinkLineOffset.EndCap = LineCap.Round
    cRelationship.sPenLinkLineOffset.DashStyle = DashStyle.Dot

    cRelationship.sPenLinkSelected = mPenLinkSelected
    If cRelationship.sBrushLinkSelected Is Nothing Then
      cRelationship.sBrushLinkSelected = New SolidBrush(mPenLinkSelected.Color)
    Else
      cRelationship.sBrushLinkSelected.Color = mPenLinkSelected.Color
    End If
    cRelationship.sPenLinkCritical = mPenLinkCritical
    cRelationship.sPenLinkHandleSelected = mPenLinkHandleSelected
    cRelationship.sPenLinkPredecessor = mPenLinkPredecessor
    cRelationship.sPenLinkSuccessor = mPenLinkSuccessor
    cRelationship.sLinkLineChamferEnable = mLinkLineChamferEnable
    cRelationship.sLinkLineChamferSizePixels = CInt(mLinkLineChamferSizePixels)
  End Sub

  ''' <summary>
  ''' Writes the display colors and geometry into the chart defaults. The default line style keeps
  ''' its own object and only has its pen updated to this style's color, width and dash style.
  ''' </summary>
  Public Sub SaveDisplayPropertiesToDefault(pDefaultProperties As cPropertiesChart)

    With pDefaultProperties
      .PredecessorColor = mLinkPredecessorColor
      .SuccessorColor = mLinkSuccessorColor
      .SelectedLinkColor = mLinkLineSelectedColor
    End With


    With pDefaultProperties.LinkDefault
      .LinkOffsetFromTaskTopInches = mLinkOffsetFromTaskTopInches
      .LinkOffsetFromTaskBottomInches = mLinkOffsetFromTaskBottomInches
      .LinkLineUpOverOffsetInches = mLinkLineUpOverOffsetInches
      .LinkLineArrowSizeInches = mLinkLineArrowSizeInches
      .LinkLineHandleSizeInches = mLinkLineHandleSizeInches

      .LinkLineChamferEnable = mLinkLineChamferEnable
      .LinkLineChamferSizeInches = mLinkLineChamferSizeInches

      .LinkLineStyle.UpdatePen(mLinkLineStyle.LineColor, mLinkLineStyle.LineWidthInches, mLinkLineStyle.LineDashStyle)
      ' The handle pen is recolored and resized in place and then given to the defaults, so the
      ' defaults and this instance hold the same Pen. CInt rounds the width; for example, 0.03
      ' inch at 96 pixels per inch is 2.88 pixels, which becomes 3.
      mPenLinkHandle.Color = mLinkLineStyle.LineColor
      mPenLinkHandle.Width = CInt(mLinkLineStyle.LineWidthPixels)
      .PenLinkHandle = mPenLinkHandle 'Update when looking at the handle.

    End With

  End Sub

  ''' <summary>
  ''' Replaces every pen with a new one. The selected and critical widths are 0.02 and 0.06 inch,
  ''' for example 1.92 and 5.76 pixels at 96 pixels per inch, and are left unrounded here. Both line
  ''' styles must exist. Any references held by cRelationship keep pointing at the earlier pens
  ''' until SetLinkGlobals runs again.
  ''' </summary>
  Public Sub ResetPens()
    'Link Pens
    mPenLinkSelected = New Pen(mLinkLineSelectedColor, 0.02F * sPixelsXPerInch)
    mPenLinkCritical = New Pen(mLinkLineCriticalColor, 0.06F * sPixelsXPerInch)
    mPenLinkHandleSelected = New Pen(Color.SkyBlue, 2)
    mPenLinkPredecessor = New Pen(mLinkPredecessorColor, mLinkLineStyle.LineWidthPixels)
    mPenLinkSuccessor = New Pen(mLinkSuccessorColor, mLinkLineStyle.LineWidthPixels)
    mLinkLineStyle.UpdatePen()

    mLinkLineStyle.LinePen.StartCap = LineCap.Flat
    mLinkLineStyle.LinePen.EndCap = LineCap.Flat
    mPenLinkHandle = New Pen(mLinkLineStyle.LineColor, mLinkLineStyle.LineWidthPixels)

    mPrintLinkLineStyle.LinePen.StartCap = LineCap.Flat
    mPrintLinkLineStyle.LinePen.EndCap = LineCap.Flat

  End Sub

  ''' <summary>
  ''' Sets flat start and end caps on the print style's pen while printing, and on the display
  ''' style's pen otherwise.
  ''' </summary>
  Public Sub ScaleArrowEndCap(ByVal pZoomScale As Single)
    If sPrinting Then
      mPrintLinkLineStyle.LinePen.StartCap = LineCap.Flat
      mPrintLinkLineStyle.LinePen.EndCap = LineCap.Flat
    Else
      mLinkLineStyle.LinePen.StartCap = LineCap.Flat
      mLinkLineStyle.LinePen.EndCap = LineCap.Flat

    End If
  End Sub

  Public Sub UpdatePens(Optional ByVal pZoomScale As Single = 1)
    'Update all pens because to toggle between Selected and UnSelected.
    If mPenLinkSelected Is Nothing Or mPenLinkHandleSelected Is Nothing Or
       mPenLinkPredecessor Is Nothing Or mPenLinkSuccessor Is Nothing Or
       mPenLinkCritical Is Nothing Or mPenLinkHandle Is Nothing Then
      ' If any of the six pens is missing, as happens after the chart-defaults constructor,
      ' ResetPens rebuilds everything. Otherwise the existing Pen objects are changed in place, so
      ' references already handed to cRelationship see the new colors and widths. Widths here are
      ' rounded with CInt, so 1.92 becomes 2, whereas ResetPens leaves them fractional.
      ResetPens()
    Else
      If Not sPrinting Then
        'Screen Display Pens


        mPenLinkSelected.Color = mLinkLineSelectedColor
        mPenLinkSelected.Width = CInt(0.02 * sPixelsXPerInch)
        mPenLinkCritical.Color = mLinkLineCriticalColor
        mPenLinkCritical.Width = CInt(0.06 * sPixelsXPerInch)
        mPenLinkHandleSelected.Color = Color.SkyBlue
        mPenLinkHandleSelected.Width = CInt(0.02 * sPixelsXPerInch)
        mPenLinkPredecessor.Color = mLinkPredecessorColor
        mPenLinkPredecessor.Width = CInt(mLinkLineStyle.LineWidthPixels)
        mPenLinkSuccessor.Color = mLinkSuccessorColor
        mPenLinkSuccessor.Width = CInt(mLinkLineStyle.LineWidthPixels)

        mLinkLineStyle.LinePen.StartCap = LineCap.Flat
        mLinkLineStyle.LinePen.EndCap = LineCap.Flat
        mLinkLineStyle.UpdatePen()
        mPenLinkHandle.Color = mLinkLineStyle.LineColor
        mPenLinkHandle.Width = CInt(mLinkLineStyle.LineWidthPixels)
      Else
        'Printing Extract Pens
        mPrintLinkLineStyle.LinePen.StartCap = LineCap.Flat
        mPrintLinkLineStyle.LinePen.EndCap = LineCap.Flat

      End If

    End If
  End Sub


End Class
