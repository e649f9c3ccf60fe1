' Holds the look of one note or name label on a chart: fonts, colours, transparency, sizing mode,
' offsets, minimum width and border line, plus brushes, pens and a string format built from those
' values for drawing. Values reach an instance in four ways: from per-type application settings in
' the typed constructor, from another instance through Clone or the copy methods, from a binary
' stream through Load, or from serialization. They leave through Save or the Save*Defaults
' methods. Save does not write the brushes, pens and format, and serialization skips them, so
' ResetPensAndBrushes or UpdatePensAndBrushes must run after any of those paths. That must happen
' before drawing and before a colour setter writes into a brush. Save and Load must keep the same
' field order and types.
Imports System.Drawing.Font
<Serializable()> _
Public Class cPropertiesTextBox

    Private tLockPrintToDisplaySettings As Boolean

    ''' <summary>
    ''' Leaves every field at its type default: no GUID, no border line style and no brushes. Colour
    ''' setters and TextBoxColor need a later reset or update, and the border members need
    ''' BorderLineStyle set, before they are used.
    ''' </summary>
    Public Sub New()
        'Do nothing
    End Sub
    ''' <summary>
    ''' Builds a ready-to-draw instance: a fresh GUID, a default border style, then the defaults for
    ''' the note type, which end by creating the brushes.
    ''' </summary>
    Public Sub New(ByVal pNoteType As DalreliaGeneral.eNoteType)
        mNoteType = pNoteType

        mGUID = Guid.NewGuid()

        ' Must exist before the Select, because every defaults method called below updates this
        ' style's pen in place rather than creating a new style.
        mBorderLineStyle = New cLineStyle(System.Drawing.Color.Black, 0.01, Drawing2D.DashStyle.Solid, MainModule.sPixelsXPerInch)

        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.ChartNote
                SetChartNoteDefaults()
            Case DalreliaGeneral.eNoteType.BandNote
                SetBandNoteDefaults()
            Case DalreliaGeneral.eNoteType.TaskNote
                SetTaskNoteDefaults()
            Case DalreliaGeneral.eNoteType.MarkerLineNote
                SetMarkerLineNoteDefaults()
            Case DalreliaGeneral.eNoteType.ResourceName
                SetResourceNameDefaults()
            Case DalreliaGeneral.eNoteType.BandName
                SetBandNameDefaults()
            Case DalreliaGeneral.eNoteType.TaskName
                SetTaskNameDefaults()
            Case DalreliaGeneral.eNoteType.Milestonename
                SetMileStoneNameDefaults()
            ' Legend and summary marker notes share the constant values coded in SetLegendDefaults
            ' instead of saved settings.
            Case DalreliaGeneral.eNoteType.LegendNote, DalreliaGeneral.eNoteType.SummaryMarkerNote
                SetLegendDefaults()
            ' RTF chart notes start from their own saved defaults.
            Case DalreliaGeneral.eNoteType.ChartRTFNote
                SetChartRTFNoteDefaults()
            ' An unrecognised type only prints a debug message; fonts, colours and brushes stay
            ' unset until one of the reset or update methods runs.
            Case Else
                Debug.Print("Unknown note type?")
        End Select

    End Sub
    ''' <summary>
    ''' Writes one fixed-layout record. Load reads the same fields back in exactly this order, so a
    ''' field added here must be added there at the same place, guarded by a version check for older
    ''' files.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                ' use this to tell differences between objects when loading
                .Write(CByte(eRecordType.recPropertiesTextBox)) 'record type of cPropertiesTextBox
                SaveVersionNumber(pBF, Nothing)
                .Write(mGUID.ToByteArray)
                SaveString(pBF, mClassName)
                ' Stored as one byte, so note type values must fit in 0 to 255; a larger value
                ' makes CByte throw, and the Catch returns False.
                .Write(CByte(mNoteType))
                SaveFont(pBF, mTextFont)
                .Write(mAutoSize)
                .Write(mAutoScale)
                .Write(mFixed)
                .Write(mAllCaps)
                ' ToArgb keeps the alpha channel, so a back colour that already has transparency
                ' applied is written with that alpha.
                .Write(mForeColor.ToArgb)
                .Write(mBackColor.ToArgb)
                ' Written as a 4-byte Integer to match ReadInt32 in Load.
                .Write(mBackColorTransparency)
                'Transparency
                SaveFont(pBF, mHiddenFont)
                .Write(mHiddenColor.ToArgb)
                .Write(mDisplayBorderLine)
                .Write(mTextBoxColor.ToArgb)
                .Write(mNameOffsetXInches) 'Save offset in inches
                .Write(mNameOffsetYInches) 'Save offset in inches
                .Write(mTextMinWidthInches) 'Save minimum textbox width in inches
                SaveLineStyle(pBF, mBorderLineStyle)
                ' Written as an Integer, the end marker takes 4 bytes. The reader checks
                ' for the same value.
                .Write(CInt(eEndRecordType.recPropertiesTextBox)) 'eof marker

            End With
            Return True

        Catch ex As Exception
            ' Any failure, such as an I/O error or a note type too large for CByte, shows a
            ' message and returns False. Bytes already written stay in the stream; the partial
            ' record is not removed.
            MsgBox("Error Saving Textbox Properties:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads one record written by Save, in the same order. The record carries its own version
    ''' (from build 132 on), and the 1020 end marker is read only when that version is build 126 or
    ''' later. The brushes are not in the record and are rebuilt from the loaded colours.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        Dim lByte As Byte
        Try
            With pBF
                ' The first byte must be the record type Save wrote. A mismatch returns False
                ' after consuming just that one byte, with no fields changed.
                lByte = .ReadByte
                If lByte <> eRecordType.recPropertiesTextBox Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Textbox Properties - Invalid Record")
                    Return False
                End If
                ' OrElse stops before reading sLoadFileVersion when there is no project. With no
                ' project or no file version, the stream is taken to carry its own version at this
                ' point.
                If pProject Is Nothing OrElse pProject.sLoadFileVersion Is Nothing Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    ' Files older than build 132 have no version inside this record, so the
                    ' project's file version is used, and the next bytes read are the GUID.
                    mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If
                ' Sixteen bytes, the length Guid.ToByteArray produced in Save.
                mGUID = New Guid(.ReadBytes(16))
                mClassName = LoadString(pBF)
                ' Cast from the single byte written with CByte; a value outside the enumeration is
                ' kept as a number without error.
                mNoteType = CType(.ReadByte, DalreliaGeneral.eNoteType)
                mTextFont = LoadFont(pProject, pBF)
                mAutoSize = .ReadBoolean
                mAutoScale = .ReadBoolean
                mFixed = .ReadBoolean
                mAllCaps = .ReadBoolean
                mForeColor = LoadColor(pBF)
                mBackColor = LoadColor(pBF)
                ' No range check here, but ResetPensAndBrushes at the end clamps the value to
                ' 0..255.
                mBackColorTransparency = .ReadInt32
                mHiddenFont = LoadFont(pProject, pBF)
                mHiddenColor = LoadColor(pBF)
                mDisplayBorderLine = .ReadBoolean
                ' Read to keep the stream in step. ResetPensAndBrushes below recomputes
                ' mTextBoxColor from mBackColor and the transparency, so this stored value does
                ' not survive Load.
                mTextBoxColor = LoadColor(pBF)
                mNameOffsetXInches = .ReadSingle
                mNameOffsetYInches = .ReadSingle
                mTextMinWidthInches = .ReadSingle
                mBorderLineStyle = LoadLineStyle(pProject, pBF)
                ' Records from before build 126 have no end marker, so reading one there would
                ' consume the first bytes of whatever follows.
                If mDalreliaVersionNumber.Build >= 126 Then
                    ' A wrong marker means the fields read did not line up with what was written.
                    ' The load then stops with False after showing a message.
                    If .ReadInt32 <> eEndRecordType.recPropertiesTextBox Then
                        MsgBox("Error Reading Textbox Properties Record")
                        Return False
                    End If
                End If
            End With
            ' Brushes and format are not part of the record, so they are created here; the call
            ' also clamps the transparency.
            ResetPensAndBrushes()
            Return True

        Catch ex As Exception
            ' Any read failure, such as a short stream, is logged only above debug level 2 and
            ' returns False. Fields read before the failure have already been overwritten.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPropertiesTextBox - " & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Set by Load to the record's version and compared there against build 126; Save does not pass
    ''' this field to SaveVersionNumber.
    ''' </summary>
    Private mDalreliaVersionNumber As Version
    Public Property DalreliaVersionNumber() As Version
        Get
            DalreliaVersionNumber = mDalreliaVersionNumber
        End Get
        Set(ByVal Value As Version)
            mDalreliaVersionNumber = Value
        End Set
    End Property


    ''' <summary>
    ''' Identity of this property set. The typed constructor, Clone, and OnDeserialized (when the
    ''' GUID is empty) create new values. Load, SetPropertiesToDefault and SetPropertiesEqual
    ''' overwrite it with another instance's value.
    ''' </summary>
    Private mGUID As Guid
    Public Property gID() As Guid
        Get
            gID = mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Default Guid.ToString form: 32 hex digits in hyphenated groups.
    ''' </summary>
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property
    <NonSerialized()> _
    Private mProject As cDalreliaProject

    Private mClassName As String
    Public Property ClassName() As String
        Get
            Return mClassName
        End Get
        Set(ByVal Value As String)
            mClassName = Value
        End Set
    End Property


    ''' <summary>
    ''' Chooses which defaults the typed constructor loads; changing it later does not reload them.
    ''' </summary>
    Private mNoteType As DalreliaGeneral.eNoteType
    Public Property NoteType() As DalreliaGeneral.eNoteType
        Get
            NoteType = mNoteType
        End Get
        Set(ByVal Value As DalreliaGeneral.eNoteType)
            mNoteType = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs after binary serialization has written this object. It recolours the brushes and pen
    ''' from the current colours, creating any that are missing.
    ''' </summary>
    <System.Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        UpdatePensAndBrushes()
    End Sub

    <System.Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lMessage As String
            lMessage = "....>OnDeserializing cPropertiesTextBox"
            LogMessage(LogFileName, lMessage)
        End If

    End Sub
    ''' <summary>
    ''' Runs after the formatter has filled the serialized fields. The NonSerialized brushes, pens
    ''' and format come back empty, which is why the reset at the end is required.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)

        ' Comparing string forms gives the same answer as comparing the Guids. An empty GUID is
        ' replaced so every deserialized instance still has an identity.
        If mGUID.ToString = Guid.Empty.ToString Then mGUID = Guid.NewGuid

        If DebugLevel1 > 3 Then
            Dim lMessage As String
            lMessage = "....>OnDeserialized cPropertiesTextBox: " & mClassName
            LogMessage(LogFileName, lMessage)
        End If

        ' When the global upgrade flag is set, the stored value is treated as a percentage and
        ' rescaled to 0..255. For example, 40 becomes 0.4 * 255 = 102, and 50 becomes 127.5, which
        ' rounds to 128 when stored in the Integer.
        If upNeedToUpgradeTransparency Then
            mBackColorTransparency = (mBackColorTransparency / 100) * 255
        End If


        ' Must come after the rescaling so the brushes see the converted transparency; it also
        ' clamps the value to 0..255.
        Me.ResetPensAndBrushes()
    End Sub

    ''' <summary>
    ''' The getter hands out this same Font object. Clone and the copy methods clone it, so two
    ''' instances built through them never share one font.
    ''' </summary>
    Private mTextFont As Font
    Public Property TextFont() As Font
        Get
            TextFont = mTextFont
        End Get
        Set(ByVal Value As Font)
            mTextFont = Value
        End Set
    End Property


    Private mAllCaps As Boolean
    Public Property AllCaps() As Boolean
        Get
            AllCaps = mAllCaps
        End Get
        Set(ByVal Value As Boolean)
            mAllCaps = Value
        End Set
    End Property


    ''' <summary>
    ''' AutoSize, AutoScale and Fixed act as a three-way choice. Setting any one to True through its
    ''' property clears the other two, while setting one to False leaves the others alone, so all
    ''' three can be False. Direct field writes in Load, the defaults methods and the copy methods
    ''' bypass this rule and keep whatever combination they read.
    ''' </summary>
    Private mAutoSize As Boolean
    Public Property AutoSize() As Boolean
        Get
            AutoSize = mAutoSize
        End Get
        Set(ByVal Value As Boolean)
            mAutoSize = Value
            If Value Then
                mAutoScale = False
                mFixed = False
            End If
        End Set
    End Property
    Private mAutoScale As Boolean
    Public Property AutoScale() As Boolean
        Get
            AutoScale = mAutoScale
        End Get
        Set(ByVal Value As Boolean)
            mAutoScale = Value
            If mAutoScale Then
                mAutoSize = False
                mFixed = False
            End If
        End Set
    End Property
    Private mFixed As Boolean
    Public Property Fixed() As Boolean
        Get
            Fixed = mFixed
        End Get
        Set(ByVal Value As Boolean)
            mFixed = Value
            If mFixed Then
                mAutoScale = False
                mAutoSize = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Scales the stored inch offset by the horizontal pixels per inch; 0.25 in at 96 pixels per
    ''' inch gives 24 pixels.
    ''' </summary>
    Public ReadOnly Property NameOffsetXPixels() As Single
        Get
            Return mNameOffsetXInches * MainModule.sPixelsXPerInch
        End Get
    End Property

    ''' <summary>
    ''' Uses the vertical pixels per inch, so X and Y offsets scale separately when the two
    ''' resolutions differ.
    ''' </summary>
    Public ReadOnly Property NameOffsetYPixels() As Single
        Get
            Return mNameOffsetYInches * sPixelsYPerInch
        End Get

    End Property

    Private mNameOffsetXInches As Single    'This is the inches version that is saved to the disk.
    Private mNameOffsetYInches As Single    'This is the inches version that is saved to the disk.
    ''' <summary>
    ''' Stored and saved exactly as given; only the two getters below adjust what callers see.
    ''' </summary>
    Private mTextMinWidthInches As Single
    Public Property TextMinWidthInches() As Single
        Get
            ' Values under 0.1 in, including 0 from a parameterless instance, read back as 0.1.
            ' The field keeps its raw value, which is what Save writes.
            If mTextMinWidthInches < 0.1 Then
                Return 0.1
            Else
                Return mTextMinWidthInches
            End If
        End Get
        Set(ByVal value As Single)
            mTextMinWidthInches = value
        End Set
    End Property
    ''' <summary>
    ''' Does not apply the 0.1 floor that TextMinWidthInches does.
    ''' </summary>
    Public ReadOnly Property TextMinWidthPixels() As Single
        Get
            'IF someone screwed up the file, then fix it here.
            If mTextMinWidthInches > 6.0 Then mTextMinWidthInches = 0.5
            ' The reset above changes the field itself, so a later Save writes 0.5. The width is
            ' scaled by the vertical pixels per inch: 0.5 in at 96 pixels per inch gives 48
            ' pixels.
            Return mTextMinWidthInches * sPixelsYPerInch
        End Get

    End Property

    Public Property NameOffsetXInches() As Single
        Get
            Return mNameOffsetXInches
        End Get
        Set(ByVal Value As Single)
            mNameOffsetXInches = Value
        End Set
    End Property

    Public Property NameOffsetYInches() As Single
        Get
            Return mNameOffsetYInches
        End Get
        Set(ByVal Value As Single)
            mNameOffsetYInches = Value
        End Set
    End Property

    Private mForeColor As Color
    Public Property ForeColor() As Color
        Get
            ForeColor = mForeColor
        End Get
        Set(ByVal Value As Color)
            mForeColor = Value
            ' Writes straight into the text brush, so a reset or update must have created it; on a
            ' parameterless instance before that, this line throws NullReferenceException.
            mTextBrush.Color = mForeColor
        End Set
    End Property
    Private mBackColor As Color
    Public Property BackColor() As Color
        Get
            BackColor = mBackColor
        End Get
        Set(ByVal Value As Color)
            ' Value's own alpha is discarded and replaced by 255 minus the transparency; with
            ' transparency 55, any colour comes out with alpha 200. The box colour and its brush
            ' follow immediately.
            mBackColor = System.Drawing.Color.FromArgb(255 - mBackColorTransparency, Value)
            mTextBoxColor = mBackColor
            mTextBoxBrush.Color = mTextBoxColor
        End Set
    End Property
    Public Property BackColorRGB() As Color
        Get
            ' Drops alpha, so the colour returned is always opaque.
            Return System.Drawing.Color.FromArgb(mBackColor.R, mBackColor.G, mBackColor.B)
        End Get
        Set(ByVal value As Color)
            ' Changes mBackColor only; the box colour and its brush pick it up at the next update
            ' or reset.
            mBackColor = System.Drawing.Color.FromArgb(255 - mBackColorTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' Subtracted from 255 to give the back colour's alpha, so 0 is opaque and 255 is fully clear.
    ''' </summary>
    Private mBackColorTransparency As Integer
    Public Property BackColorTransparency() As Integer
        Get
            BackColorTransparency = mBackColorTransparency
        End Get
        Set(ByVal Value As Integer)
            mBackColorTransparency = Value   'This is a percentage of Transparency
            ' FromArgb throws ArgumentException when 255 minus Value falls outside 0..255, for
            ' example with Value 300 or -1. In that case the new transparency is already stored
            ' but the colours are unchanged.
            mBackColor = System.Drawing.Color.FromArgb(255 - mBackColorTransparency, mBackColor)
            TextBoxColor = mBackColor
            mTextBoxBrush.Color = mTextBoxColor
        End Set
    End Property
    ''' <summary>
    ''' Every reset and update recreates it with ellipsis trimming. Flags set through
    ''' TextFormatFlags, or a StringFormat assigned through TextFormat, therefore last only until
    ''' the next update.
    ''' </summary>
    <NonSerialized()> _
    Private mTextFormat As New StringFormat

    Public Property TextFormat() As StringFormat
        Get
            TextFormat = mTextFormat
        End Get
        Set(ByVal Value As StringFormat)
            mTextFormat = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the flags of whatever StringFormat TextFormat currently holds.
    ''' </summary>
    Public Property TextFormatFlags() As System.Drawing.StringFormatFlags
        Get
            TextFormatFlags = mTextFormat.FormatFlags
        End Get
        Set(ByVal Value As System.Drawing.StringFormatFlags)
            mTextFormat.FormatFlags = Value
        End Set
    End Property
    ''' <summary>
    ''' Not serialized or saved; rebuilt or recoloured from mForeColor by the reset and update
    ''' methods.
    ''' </summary>
    <NonSerialized()> _
    Private mTextBrush As System.Drawing.SolidBrush
    Public Property TextBrush() As System.Drawing.SolidBrush
        Get
            TextBrush = mTextBrush
        End Get
        Set(ByVal Value As System.Drawing.SolidBrush)
            mTextBrush = Value
        End Set
    End Property
    ''' <summary>
    ''' The update method sets this brush's colour back to black, even for a brush assigned through
    ''' HandleBrush.
    ''' </summary>
    <NonSerialized()> _
    Private mHandleBrush As System.Drawing.SolidBrush
    Public Property HandleBrush() As System.Drawing.SolidBrush
        Get
            HandleBrush = mHandleBrush
        End Get
        Set(ByVal Value As System.Drawing.SolidBrush)
            mHandleBrush = Value
        End Set
    End Property
    Private mHiddenFont As Font

    Public Property HiddenFont() As Font
        Get
            Return mHiddenFont
        End Get
        Set(ByVal Value As Font)
            mHiddenFont = Value
        End Set
    End Property
    <NonSerialized()> _
    Private mHiddenBrush As System.Drawing.SolidBrush
    Public Property HiddenBrush() As System.Drawing.SolidBrush
        Get
            Return mHiddenBrush
        End Get
        Set(ByVal Value As System.Drawing.SolidBrush)
            mHiddenBrush = Value
        End Set
    End Property
    Private mHiddenColor As Color

    Public Property HiddenColor() As Color
        Get
            Return mHiddenColor
        End Get
        Set(ByVal value As Color)
            mHiddenColor = value
            ' Like ForeColor, writes into the hidden-text brush, which must already exist.
            mHiddenBrush.Color = value
        End Set
    End Property

    Private mDisplayBorderLine As Boolean
    Public Property DisplayBorderLine() As Boolean
        Get
            Return mDisplayBorderLine
        End Get
        Set(ByVal Value As Boolean)
            mDisplayBorderLine = Value
        End Set
    End Property
    ''' <summary>
    ''' Works on the border style object in place, so BorderLineStyle must be set first; the setter
    ''' passes the horizontal pixels per inch along with the width.
    ''' </summary>
    Public Property BorderLineWidthInches() As Single
        Get
            Return mBorderLineStyle.LineWidthInches
        End Get
        Set(ByVal Value As Single)
            mBorderLineStyle.SetLineWidthInches(Value, sPixelsXPerInch)
        End Set
    End Property
    Public Property BorderLineColor() As Color
        Get
            Return mBorderLineStyle.LineColor
        End Get
        Set(ByVal Value As Color)
            mBorderLineStyle.LineColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Clone and the copy methods give each instance its own clone, so editing one border leaves
    ''' another untouched. The BorderLineStyle setter stores the given object itself, without
    ''' cloning it.
    ''' </summary>
    Private mBorderLineStyle As cLineStyle
    Public Property BorderLineStyle() As cLineStyle
        Get
            BorderLineStyle = mBorderLineStyle
        End Get
        Set(ByVal Value As cLineStyle)
            mBorderLineStyle = Value
        End Set
    End Property
    <NonSerialized()> _
    Private mBorderLinePen As System.Drawing.Pen
    ''' <summary>
    ''' Returns the pen held by the border style object, so it reflects changes made through the
    ''' border properties.
    ''' </summary>
    Public ReadOnly Property BorderLinePen() As System.Drawing.Pen
        Get
            BorderLinePen = mBorderLineStyle.LinePen
        End Get
    End Property
    ''' <summary>
    ''' Back colour with the transparency alpha applied. The reset and update methods recompute it
    ''' from mBackColor, so a value set through TextBoxColor lasts only until the next update.
    ''' </summary>
    Private mTextBoxColor As Color
    Public Property TextBoxColor() As Color
        Get
            ' Returns the brush colour rather than the field, so the brush must exist.
            Return mTextBoxBrush.Color
        End Get
        Set(ByVal Value As Color)
            mTextBoxColor = Value
            mTextBoxBrush.Color = Value
        End Set
    End Property
    <NonSerialized()> _
    Private mTextBoxBrush As System.Drawing.SolidBrush
    Public Property TextBoxBrush() As System.Drawing.SolidBrush
        Get
            TextBoxBrush = mTextBoxBrush
        End Get
        Set(ByVal Value As System.Drawing.SolidBrush)
            mTextBoxBrush = Value
        End Set
    End Property
    ''' <summary>
    ''' A Wheat pen of width 2; the update method recolours it but keeps its width.
    ''' </summary>
    <NonSerialized()> _
    Private mTextBoxSelectedPen As System.Drawing.Pen
    Public Property TextBoxSelectedPen() As System.Drawing.Pen
        Get
            Return mTextBoxSelectedPen
        End Get
        Set(ByVal Value As System.Drawing.Pen)
            mTextBoxSelectedPen = Value
        End Set
    End Property

    <NonSerialized()> _
    Private tPrintTextFont As Font
    <NonSerialized()> _
    Private tPrintAutoSize As Boolean
    <NonSerialized()> _
    Private tPrintAutoScale As Boolean
    <NonSerialized()> _
    Private tPrintFixed As Boolean
    <NonSerialized()> _
    Private tPrintAllCaps As Boolean
    <NonSerialized()> _
    Private tPrintForeColor As Color
    <NonSerialized()> _
    Private tPrintBackColor As Color
    <NonSerialized()> _
    Private tPrintBackColorTransparency As Integer
    <NonSerialized()> _
    Private tPrintHiddenFont As Font
    <NonSerialized()> _
    Private tPrintHiddenColor As Color
    <NonSerialized()> _
    Private tPrintBorderLine As Boolean
    <NonSerialized()> _
    Private tPrintBorderLineStyle As cLineStyle
    <NonSerialized()> _
    Private tPrintTextBoxColor As Color
    <NonSerialized()> _
    Private tPrintNameOffsetXPixels As Single
    <NonSerialized()> _
    Private tPrintNameOffsetYPixels As Single
    <NonSerialized()> _
    Private tPrintNameOffsetXInches As Single
    <NonSerialized()> _
    Private tPrintNameOffsetYInches As Single
    <NonSerialized()> _
    Private tPrintTextMinWidthInches As Single
    <NonSerialized()> _
    Private tPrintTextMinWidthPixels As Single
    <NonSerialized()> _
    Private tPrintTextBrush As System.Drawing.SolidBrush
    <NonSerialized()> _
    Private tPrintHiddenBrush As System.Drawing.SolidBrush
    <NonSerialized()> _
    Private tPrintTextFormat As New System.Drawing.StringFormat
    <NonSerialized()> _
    Private tPrintTextBoxBrush As System.Drawing.SolidBrush
    <NonSerialized()> _
    Private tPrintBorderLinePen As System.Drawing.Pen
    <NonSerialized()> _
    Private tPrintTextBoxSelectedPen As System.Drawing.Pen
    <NonSerialized()> _
    Private tPrintHandleBrush As System.Drawing.SolidBrush

    ''' <summary>
    ''' Builds the copy through the typed constructor, so the note type's saved defaults are loaded
    ''' first and then the fields below overwrite them. Fonts and the border style are cloned, and
    ''' the brushes are new objects, so the copy shares none of these with the source.
    ''' </summary>
    Public Function Clone() As cPropertiesTextBox
        Dim lPropertiesClone As New cPropertiesTextBox(mNoteType)
        With lPropertiesClone
            ' Replaces the GUID the constructor made, keeping the copy distinct from the source.
            .gID = Guid.NewGuid()
            .mClassName = mClassName
            .mNoteType = mNoteType
            .mAutoSize = mAutoSize
            .mAutoScale = mAutoScale
            .mFixed = mFixed
            .mAllCaps = mAllCaps
            .mNameOffsetXInches = mNameOffsetXInches
            .mNameOffsetYInches = mNameOffsetYInches
            .mTextMinWidthInches = mTextMinWidthInches
            .mForeColor = mForeColor
            .mBackColor = mBackColor
            .mTextBoxColor = mTextBoxColor
            .mTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .mHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .mHiddenColor = mHiddenColor
            .mBackColorTransparency = mBackColorTransparency
            .mDisplayBorderLine = mDisplayBorderLine
            .mBorderLineStyle = mBorderLineStyle.Clone
            ' Runs after every field is copied, so the box colour and brushes come from the copied
            ' colours and transparency.
            .ResetPensAndBrushes()
        End With

        Return lPropertiesClone
    End Function
    ''' <summary>
    ''' Only delegates, so callers can ask for a full rebuild without naming the display variant.
    ''' </summary>
    Public Sub ResetPensAndBrushes()
        ResetDisplayPensAndBrushes()
    End Sub
    ''' <summary>
    ''' Replaces every cached brush, pen and format with new objects, even ones that exist. Any
    ''' references held elsewhere keep pointing at the old objects.
    ''' </summary>
    Public Sub ResetDisplayPensAndBrushes()
        Try
            ' Clamping first keeps FromArgb's alpha within 0..255: transparency 300 becomes 255
            ' (alpha 0), and -20 becomes 0 (alpha 255).
            If mBackColorTransparency > 255 Then mBackColorTransparency = 255
            If mBackColorTransparency < 0 Then mBackColorTransparency = 0

            ' mBackColor's own alpha is replaced, so the box colour always carries alpha 255 minus
            ' the transparency.
            mTextBoxColor = System.Drawing.Color.FromArgb(255 - mBackColorTransparency, mBackColor)
            mTextBoxBrush = New Drawing.SolidBrush(mTextBoxColor)   ' need to cache this to speed up drawing
            mTextFormat = New System.Drawing.StringFormat()
            mTextFormat.Trimming = StringTrimming.EllipsisCharacter
            mTextBrush = New Drawing.SolidBrush(mForeColor)
            mHiddenBrush = New Drawing.SolidBrush(mHiddenColor)
            ' The selection pen and handle brush use constant colours, not any stored value.
            mTextBoxSelectedPen = New Drawing.Pen(Color.Wheat, 2)
            mHandleBrush = New Drawing.SolidBrush(Color.Black)
        Catch ex As Exception
            Debug.Print("Error cPropertiesTextBox.ResetDisplayPensAndBrushes - {0}", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' A full rebuild is chosen when any brush or the selection pen is missing, as after New,
    ''' deserialization or the constructor's defaults. Otherwise the existing objects are recoloured
    ''' in place. The text format is not checked because both branches recreate it.
    ''' </summary>
    Public Sub UpdatePensAndBrushes()
        If mTextBoxBrush Is Nothing Or _
            mTextBrush Is Nothing Or _
            mHiddenBrush Is Nothing Or _
            mTextBoxSelectedPen Is Nothing Or _
            mHandleBrush Is Nothing Then
            Me.ResetPensAndBrushes()
        Else
            Me.UpdateDisplayPensAndBrushes()
        End If
    End Sub
    ''' <summary>
    ''' Keeps existing brush and pen objects and only changes their colours, creating any that are
    ''' missing. Unlike the reset method, it does not clamp the transparency first.
    ''' </summary>
    Public Sub UpdateDisplayPensAndBrushes()
        Try
            ' If the transparency lies outside 0..255, this FromArgb throws and the Catch only
            ' prints it, so none of the brushes below are refreshed.
            mTextBoxColor = System.Drawing.Color.FromArgb(255 - mBackColorTransparency, mBackColor)
            If mTextBoxBrush Is Nothing Then
                mTextBoxBrush = New Drawing.SolidBrush(mTextBoxColor)   ' need to cache this to speed up drawing
            Else
                mTextBoxBrush.Color = mTextBoxColor
            End If
            mTextFormat = New System.Drawing.StringFormat()
            mTextFormat.Trimming = StringTrimming.EllipsisCharacter
            If mTextBrush Is Nothing Then
                mTextBrush = New Drawing.SolidBrush(mForeColor)
            Else
                mTextBrush.Color = mForeColor
            End If

            If mHiddenBrush Is Nothing Then
                mHiddenBrush = New Drawing.SolidBrush(mHiddenColor)
            Else
                mHiddenBrush.Color = mHiddenColor
            End If
            If mTextBoxSelectedPen Is Nothing Then
                mTextBoxSelectedPen = New Drawing.Pen(Color.Wheat, 2)
            Else
                mTextBoxSelectedPen.Color = Color.Wheat
            End If
            If mHandleBrush Is Nothing Then
                mHandleBrush = New Drawing.SolidBrush(Color.Black)
            Else
                mHandleBrush.Color = Color.Black
            End If
        Catch ex As Exception
            Debug.Print("Error cPropertiesTextBox.UpdateDisplayPensAndBrushes - {0}", ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Uses constant values instead of saved settings. Sizing flags, offsets and minimum width keep
    ''' their field defaults. Transparency 1 gives the box an alpha of 254.
    ''' </summary>
    Private Sub SetLegendDefaults()
        mDisplayBorderLine = True
        mBorderLineStyle.UpdatePen(Color.Black, 0.01, Drawing2D.DashStyle.Solid)
        mBackColorTransparency = 1

        mTextFont = New Font(New FontFamily("Arial"), 8, FontStyle.Regular)
        mForeColor = Color.Black
        mBackColor = Color.White
        ' Replaced by UpdatePensAndBrushes below, which derives the box colour from mBackColor and
        ' the transparency.
        mTextBoxColor = Color.White

        mHiddenFont = New Font(New FontFamily("Arial"), 8, FontStyle.Italic Or FontStyle.Bold)
        mHiddenColor = Color.DarkBlue

        UpdatePensAndBrushes()

    End Sub

    ''' <summary>
    ''' Copies the chart note's saved defaults into the fields, then builds the brushes; the other
    ''' typed defaults methods below follow the same steps with their own settings. Fields are
    ''' written directly, so the sizing-flag rule of the properties is not applied. The fonts are
    ''' cloned, so editing this instance's font leaves the stored default untouched.
    ''' </summary>
    Public Sub SetChartNoteDefaults()
        With My.Settings
            mAutoScale = .ChartNoteDefaultAutoScale
            mAutoSize = .ChartNoteDefaultAutoSize
            mFixed = .ChartNoteDefaultFixed
            mAllCaps = .ChartNoteDefaultAllCaps
            mDisplayBorderLine = .ChartNoteDefaultDisplayBorderLine
            ' Updates the border style object in place, so that object must already exist, as the
            ' typed constructor ensures.
            mBorderLineStyle.UpdatePen(.ChartNoteDefaultBorderColor, .ChartNoteDefaultBorderWidthInches, .ChartNoteDefaultBorderLineStyle)
            mBackColorTransparency = .ChartNoteDefaultBackColorTransparency
            mTextFont = CType(.ChartNoteDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .ChartNoteDefaultForeColor
            mBackColor = .ChartNoteDefaultBackColor
            ' Temporary: the update below replaces it with the back colour at alpha 255 minus the
            ' transparency.
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.ChartNoteDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .ChartNoteDefaultHiddenColor
            mTextMinWidthInches = .ChartNoteDefaultTextMinWidthInches
            mNameOffsetXInches = .ChartNoteDefaultOffsetXInches
            mNameOffsetYInches = .ChartNoteDefaultOffsetYInches

            ' When called from the constructor the brushes do not exist yet, so this takes the
            ' full-reset branch.
            UpdatePensAndBrushes()
        End With
    End Sub

    ''' <summary>
    ''' Private, so in the shown code only the constructor calls it, for RTF chart notes.
    ''' </summary>
    Private Sub SetChartRTFNoteDefaults()
        With My.Settings
            mAutoScale = .ChartRTFNoteDefaultAutoScale
            mAutoSize = .ChartRTFNoteDefaultAutoSize
            mFixed = .ChartRTFNoteDefaultFixed
            mAllCaps = .ChartRTFNoteDefaultAllCaps
            mDisplayBorderLine = .ChartRTFNoteDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.ChartRTFNoteDefaultBorderColor, .ChartRTFNoteDefaultBorderWidthInches, .ChartRTFNoteDefaultBorderLineStyle)
            mBackColorTransparency = .ChartRTFNoteDefaultBackColorTransparency
            mTextFont = CType(.ChartRTFNoteDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .ChartRTFNoteDefaultForeColor
            mBackColor = .ChartRTFNoteDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.ChartRTFNoteDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .ChartRTFNoteDefaultHiddenColor
            mTextMinWidthInches = .ChartRTFNoteDefaultTextMinWidthInches
            mNameOffsetXInches = .ChartRTFNoteDefaultOffsetXInches
            mNameOffsetYInches = .ChartRTFNoteDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With
    End Sub

    ''' <summary>
    ''' Public, so an existing instance can be returned to the band note defaults; its border style
    ''' must already exist.
    ''' </summary>
    Public Sub SetBandNoteDefaults()
        With My.Settings
            mAutoScale = .BandNoteDefaultAutoScale
            mAutoSize = .BandNoteDefaultAutoSize
            mFixed = .BandNoteDefaultFixed
            mAllCaps = .BandNoteDefaultAllCaps
            mDisplayBorderLine = .BandNoteDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.BandNoteDefaultBorderColor, .BandNoteDefaultBorderWidthInches, .BandNoteDefaultBorderLineStyle)
            mBackColorTransparency = .BandNoteDefaultBackColorTransparency
            mTextFont = CType(.BandNoteDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .BandNoteDefaultForeColor
            mBackColor = .BandNoteDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.BandNoteDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .BandNoteDefaultHiddenColor
            mTextMinWidthInches = .BandNoteDefaultTextMinWidthInches
            mNameOffsetXInches = .BandNoteDefaultOffsetXInches
            mNameOffsetYInches = .BandNoteDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With
    End Sub

    ''' <summary>
    ''' Same steps as SetChartNoteDefaults, using the task note settings.
    ''' </summary>
    Public Sub SetTaskNoteDefaults()
        With My.Settings
            mAutoScale = .TaskNoteDefaultAutoScale
            mAutoSize = .TaskNoteDefaultAutoSize
            mFixed = .TaskNoteDefaultFixed
            mAllCaps = .TaskNoteDefaultAllCaps
            mDisplayBorderLine = .TaskNoteDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.TaskNoteDefaultBorderColor, .TaskNoteDefaultBorderWidthInches, .TaskNoteDefaultBorderLineStyle)
            mBackColorTransparency = .TaskNoteDefaultBackColorTransparency
            mTextFont = CType(.TaskNoteDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .TaskNoteDefaultForeColor
            mBackColor = .TaskNoteDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.TaskNoteDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .TaskNoteDefaultHiddenColor
            mTextMinWidthInches = .TaskNoteDefaultTextMinWidthInches
            mNameOffsetXInches = .TaskNoteDefaultOffsetXInches
            mNameOffsetYInches = .TaskNoteDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With

    End Sub
    ''' <summary>
    ''' Same steps as SetChartNoteDefaults, using the marker line note settings.
    ''' </summary>
    Public Sub SetMarkerLineNoteDefaults()
        With My.Settings
            mAutoScale = .MarkerLineNoteDefaultAutoScale
            mAutoSize = .MarkerLineNoteDefaultAutoSize
            mFixed = .MarkerLineNoteDefaultFixed
            mAllCaps = .MarkerLineNoteDefaultAllCaps
            mDisplayBorderLine = .MarkerLineNoteDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.MarkerLineNoteDefaultBorderColor, .MarkerLineNoteDefaultBorderWidthInches, .MarkerLineNoteDefaultBorderLineStyle)
            mBackColorTransparency = .MarkerLineNoteDefaultBackColorTransparency
            mTextFont = CType(.MarkerLineNoteDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .MarkerLineNoteDefaultForeColor
            mBackColor = .MarkerLineNoteDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.MarkerLineNoteDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .MarkerLineNoteDefaultHiddenColor
            mTextMinWidthInches = .MarkerLineNoteDefaultTextMinWidthInches
            mNameOffsetXInches = .MarkerLineNoteDefaultOffsetXInches
            mNameOffsetYInches = .MarkerLineNoteDefaultOffsetYInches

            UpdatePensAndBrushes()

        End With
    End Sub
    ''' <summary>
    ''' Reads SettingsResource.Default rather than My.Settings, so resource name defaults live in a
    ''' separate settings object.
    ''' </summary>
    Public Sub SetResourceNameDefaults()
        With SettingsResource.Default
            mAutoScale = .ResourceNameDefaultAutoScale
            mAutoSize = .ResourceNameDefaultAutoSize
            mFixed = .ResourceNameDefaultFixed
            mAllCaps = .ResourceNameDefaultAllCaps
            mDisplayBorderLine = .ResourceNameDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.ResourceNameDefaultBorderColor, .ResourceNameDefaultBorderWidthInches, .ResourceNameDefaultBorderLineStyle)
            mBackColorTransparency = .ResourceNameDefaultBackColorTransparency
            mTextFont = CType(.ResourceNameDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .ResourceNameDefaultForeColor
            mBackColor = .ResourceNameDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.ResourceNameDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .ResourceNameDefaultHiddenColor
            mTextMinWidthInches = .ResourceNameDefaultTextMinWidthInches
            mNameOffsetXInches = .ResourceNameDefaultOffsetXInches
            mNameOffsetYInches = .ResourceNameDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With
    End Sub
    ''' <summary>
    ''' Same steps as SetChartNoteDefaults, using the task name settings.
    ''' </summary>
    Public Sub SetTaskNameDefaults()
        With My.Settings
            mAutoScale = .TaskNameDefaultAutoScale
            mAutoSize = .TaskNameDefaultAutoSize
            mFixed = .TaskNameDefaultFixed
            mAllCaps = .TaskNameDefaultAllCaps
            mDisplayBorderLine = .TaskNameDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.TaskNameDefaultBorderColor, .TaskNameDefaultBorderWidthInches, .TaskNameDefaultBorderLineStyle)
            mBackColorTransparency = .TaskNameDefaultBackColorTransparency
            mTextFont = CType(.TaskNameDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .TaskNameDefaultForeColor
            mBackColor = .TaskNameDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.TaskNameDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .TaskNameDefaultHiddenColor
            mTextMinWidthInches = .TaskNameDefaultTextMinWidthInches
            mNameOffsetXInches = .TaskNameDefaultOffsetXInches
            mNameOffsetYInches = .TaskNameDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With

    End Sub
    Public Sub SetBandNameDefaults()

        With My.Settings

            mAutoScale = .BandNameDefaultAutoScale
            mAutoSize = .BandNameDefaultAutoSize
            mFixed = .BandNameDefaultFixed
            mAllCaps = .BandNameDefaultAllCaps
            mDisplayBorderLine = .BandNameDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.BandNameDefaultBorderColor, .BandNameDefaultBorderWidthInches, .BandNameDefaultBorderLineStyle)
            mBackColorTransparency = .BandNameDefaultBackColorTransparency
            mTextFont = CType(.BandNameDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .BandNameDefaultForeColor
            mBackColor = .BandNameDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.BandNameDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .BandNameDefaultHiddenColor
            mTextMinWidthInches = .BandNameDefaultTextMinWidthInches
            mNameOffsetXInches = .BandNameDefaultOffsetXInches
            mNameOffsetYInches = .BandNameDefaultOffsetyInches

            UpdatePensAndBrushes()
        End With

    End Sub

    Public Sub SetMileStoneNameDefaults()

        With My.Settings

            mAutoScale = .MileStoneNameDefaultAutoScale
            mAutoSize = .MileStoneNameDefaultAutoSize
            mFixed = .MileStoneNameDefaultFixed
            mAllCaps = .MileStoneNameDefaultAllCaps
            mDisplayBorderLine = .MileStoneNameDefaultDisplayBorderLine
            mBorderLineStyle.UpdatePen(.MileStoneNameDefaultBorderColor, .MileStoneNameDefaultBorderWidthInches, .MileStoneNameDefaultBorderLineStyle)
            mBackColorTransparency = .MileStoneNameDefaultBackColorTransparency
            mTextFont = CType(.MileStoneNameDefaultTextFont.Clone, Font) 'This should be a clone
            mForeColor = .MileStoneNameDefaultForeColor
            mBackColor = .MileStoneNameDefaultBackColor
            mTextBoxColor = mBackColor
            mHiddenFont = CType(.MileStoneNameDefaultHiddenFont.Clone, Font) 'This should be a clone
            mHiddenColor = .MileStoneNameDefaultHiddenColor
            mTextMinWidthInches = .MileStoneNameDefaultTextMinWidthInches
            mNameOffsetXInches = .MileStoneNameDefaultOffsetXInches
            mNameOffsetYInches = .MileStoneNameDefaultOffsetYInches

            UpdatePensAndBrushes()
        End With

    End Sub
    ''' <summary>
    ''' Writes the current fields back as the chart note's stored defaults, the reverse of
    ''' SetChartNoteDefaults; the other Save*Defaults methods do the same for their note types. The
    ''' minimum width written is the raw field, not the 0.1-floored getter value. Fonts are cloned,
    ''' so the settings never hold this instance's Font object.
    ''' </summary>
    Public Sub SaveChartNoteDefaults()
        With My.Settings
            .ChartNoteDefaultAutoScale = mAutoScale
            .ChartNoteDefaultAutoSize = mAutoSize
            .ChartNoteDefaultFixed = mFixed
            .ChartNoteDefaultAllCaps = mAllCaps
            .ChartNoteDefaultDisplayBorderLine = mDisplayBorderLine
            ' The border is stored as colour, width and dash style, the same three values
            ' UpdatePen takes back when the defaults are loaded.
            .ChartNoteDefaultBorderColor = mBorderLineStyle.LineColor
            .ChartNoteDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .ChartNoteDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            ' Stores the transparency value itself; the back colour below is stored with that
            ' alpha already applied.
            .ChartNoteDefaultBackColorTransparency = mBackColorTransparency
            .ChartNoteDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .ChartNoteDefaultForeColor = mForeColor
            .ChartNoteDefaultBackColor = mBackColor
            .ChartNoteDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .ChartNoteDefaultHiddenColor = mHiddenColor
            .ChartNoteDefaultTextMinWidthInches = mTextMinWidthInches
            .ChartNoteDefaultOffsetXInches = mNameOffsetXInches
            .ChartNoteDefaultOffsetYInches = mNameOffsetYInches
        End With
    End Sub

    Public Sub SaveBandNoteDefaults()
        With My.Settings
            .BandNoteDefaultAutoScale = mAutoScale
            .BandNoteDefaultAutoSize = mAutoSize
            .BandNoteDefaultFixed = mFixed
            .BandNoteDefaultAllCaps = mAllCaps
            .BandNoteDefaultDisplayBorderLine = mDisplayBorderLine
            .BandNoteDefaultBorderColor = mBorderLineStyle.LineColor
            .BandNoteDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .BandNoteDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .BandNoteDefaultBackColorTransparency = mBackColorTransparency
            .BandNoteDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .BandNoteDefaultForeColor = mForeColor
            .BandNoteDefaultBackColor = mBackColor
            .BandNoteDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .BandNoteDefaultHiddenColor = mHiddenColor
            .BandNoteDefaultTextMinWidthInches = mTextMinWidthInches
            .BandNoteDefaultOffsetXInches = mNameOffsetXInches
            .BandNoteDefaultOffsetYInches = mNameOffsetYInches
        End With
    End Sub

    Public Sub SaveTaskNoteDefaults()
        With My.Settings
            .TaskNoteDefaultAutoScale = mAutoScale
            .TaskNoteDefaultAutoSize = mAutoSize
            .TaskNoteDefaultFixed = mFixed
            .TaskNoteDefaultAllCaps = mAllCaps
            .TaskNoteDefaultDisplayBorderLine = mDisplayBorderLine
            .TaskNoteDefaultBorderColor = mBorderLineStyle.LineColor
            .TaskNoteDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .TaskNoteDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .TaskNoteDefaultBackColorTransparency = mBackColorTransparency
            .TaskNoteDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .TaskNoteDefaultForeColor = mForeColor
            .TaskNoteDefaultBackColor = mBackColor
            .TaskNoteDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .TaskNoteDefaultHiddenColor = mHiddenColor
            .TaskNoteDefaultTextMinWidthInches = mTextMinWidthInches
            .TaskNoteDefaultOffsetXInches = mNameOffsetXInches
            .TaskNoteDefaultOffsetYInches = mNameOffsetYInches
        End With
    End Sub
    Public Sub SaveMarkerLineNoteDefaults()
        With My.Settings
            .MarkerLineNoteDefaultAutoScale = mAutoScale
            .MarkerLineNoteDefaultAutoSize = mAutoSize
            .MarkerLineNoteDefaultFixed = mFixed
            .MarkerLineNoteDefaultAllCaps = mAllCaps
            .MarkerLineNoteDefaultDisplayBorderLine = mDisplayBorderLine
            .MarkerLineNoteDefaultBorderColor = mBorderLineStyle.LineColor
            .MarkerLineNoteDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .MarkerLineNoteDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .MarkerLineNoteDefaultBackColorTransparency = mBackColorTransparency
            .MarkerLineNoteDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .MarkerLineNoteDefaultForeColor = mForeColor
            .MarkerLineNoteDefaultBackColor = mBackColor
            .MarkerLineNoteDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .MarkerLineNoteDefaultHiddenColor = mHiddenColor
            .MarkerLineNoteDefaultTextMinWidthInches = mTextMinWidthInches
            .MarkerLineNoteDefaultOffsetXInches = mNameOffsetXInches
            .MarkerLineNoteDefaultOffsetYInches = mNameOffsetYInches
        End With
    End Sub
    Public Sub SaveChartRTFNoteDefaults()
        With My.Settings
            .ChartRTFNoteDefaultAutoScale = mAutoScale
            .ChartRTFNoteDefaultAutoSize = mAutoSize
            .ChartRTFNoteDefaultFixed = mFixed
            .ChartRTFNoteDefaultAllCaps = mAllCaps
            .ChartRTFNoteDefaultDisplayBorderLine = mDisplayBorderLine
            .ChartRTFNoteDefaultBorderColor = mBorderLineStyle.LineColor
            .ChartRTFNoteDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .ChartRTFNoteDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .ChartRTFNoteDefaultBackColorTransparency = mBackColorTransparency
            .ChartRTFNoteDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .ChartRTFNoteDefaultForeColor = mForeColor
            .ChartRTFNoteDefaultBackColor = mBackColor
            .ChartRTFNoteDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .ChartRTFNoteDefaultHiddenColor = mHiddenColor
            .ChartRTFNoteDefaultTextMinWidthInches = mTextMinWidthInches
            .ChartRTFNoteDefaultOffsetXInches = mNameOffsetXInches
            .ChartRTFNoteDefaultOffsetYInches = mNameOffsetYInches
        End With
    End Sub
    Public Sub SaveBandNameDefaults()

        With My.Settings
            .BandNameDefaultAutoScale = mAutoScale
            .BandNameDefaultAutoSize = mAutoSize
            .BandNameDefaultFixed = mFixed
            .BandNameDefaultAllCaps = mAllCaps
            .BandNameDefaultDisplayBorderLine = mDisplayBorderLine
            .BandNameDefaultBorderColor = mBorderLineStyle.LineColor
            .BandNameDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .BandNameDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .BandNameDefaultBackColorTransparency = mBackColorTransparency
            .BandNameDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .BandNameDefaultForeColor = mForeColor
            .BandNameDefaultBackColor = mBackColor
            .BandNameDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .BandNameDefaultHiddenColor = mHiddenColor
            .BandNameDefaultTextMinWidthInches = mTextMinWidthInches
            .BandNameDefaultOffsetXInches = mNameOffsetXInches
            .BandNameDefaultOffsetyInches = mNameOffsetYInches

        End With

    End Sub

    ''' <summary>
    ''' Among the Save*Defaults methods, this is the only one that calls Save on its settings
    ''' object. The others change My.Settings values without saving them here.
    ''' </summary>
    Public Sub SaveResourceNameDefaults()
        With SettingsResource.Default
            .ResourceNameDefaultAutoScale = mAutoScale
            .ResourceNameDefaultAutoSize = mAutoSize
            .ResourceNameDefaultFixed = mFixed
            .ResourceNameDefaultAllCaps = mAllCaps
            .ResourceNameDefaultDisplayBorderLine = mDisplayBorderLine
            .ResourceNameDefaultBorderColor = mBorderLineStyle.LineColor
            .ResourceNameDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .ResourceNameDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .ResourceNameDefaultBackColorTransparency = mBackColorTransparency
            .ResourceNameDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .ResourceNameDefaultForeColor = mForeColor
            .ResourceNameDefaultBackColor = mBackColor
            .ResourceNameDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .ResourceNameDefaultHiddenColor = mHiddenColor
            .ResourceNameDefaultTextMinWidthInches = mTextMinWidthInches
            .ResourceNameDefaultOffsetXInches = mNameOffsetXInches
            .ResourceNameDefaultOffsetYInches = mNameOffsetYInches
            .Save()
        End With
    End Sub
    Public Sub SaveTaskNameDefaults()
        With My.Settings
            .TaskNameDefaultAutoScale = mAutoScale
            .TaskNameDefaultAutoSize = mAutoSize
            .TaskNameDefaultFixed = mFixed
            .TaskNameDefaultAllCaps = mAllCaps
            .TaskNameDefaultDisplayBorderLine = mDisplayBorderLine
            .TaskNameDefaultBorderColor = mBorderLineStyle.LineColor
            .TaskNameDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .TaskNameDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .TaskNameDefaultBackColorTransparency = mBackColorTransparency
            .TaskNameDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .TaskNameDefaultForeColor = mForeColor
            .TaskNameDefaultBackColor = mBackColor
            .TaskNameDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .TaskNameDefaultHiddenColor = mHiddenColor
            .TaskNameDefaultTextMinWidthInches = mTextMinWidthInches
            .TaskNameDefaultOffsetXInches = mNameOffsetXInches
            .TaskNameDefaultOffsetYInches = mNameOffsetYInches

        End With

    End Sub
    Public Sub SaveMileStoneNameDefaults()
        With My.Settings
            .MileStoneNameDefaultAutoScale = mAutoScale
            .MileStoneNameDefaultAutoSize = mAutoSize
            .MileStoneNameDefaultFixed = mFixed
            .MileStoneNameDefaultAllCaps = mAllCaps
            .MileStoneNameDefaultDisplayBorderLine = mDisplayBorderLine
            .MileStoneNameDefaultBorderColor = mBorderLineStyle.LineColor
            .MileStoneNameDefaultBorderWidthInches = mBorderLineStyle.LineWidthInches
            .MileStoneNameDefaultBorderLineStyle = mBorderLineStyle.LineDashStyle
            .MileStoneNameDefaultBackColorTransparency = mBackColorTransparency
            .MileStoneNameDefaultTextFont = CType(mTextFont.Clone, Font) 'This should be a clone
            .MileStoneNameDefaultForeColor = mForeColor
            .MileStoneNameDefaultBackColor = mBackColor
            .MileStoneNameDefaultHiddenFont = CType(mHiddenFont.Clone, Font) 'This should be a clone
            .MileStoneNameDefaultHiddenColor = mHiddenColor
            .MileStoneNameDefaultTextMinWidthInches = mTextMinWidthInches
            .MileStoneNameDefaultOffsetXInches = mNameOffsetXInches
            .MileStoneNameDefaultOffsetYInches = mNameOffsetYInches
        End With

    End Sub
    ''' <summary>
    ''' Copies every stored value from another instance, including its GUID, so both then share one
    ''' identity. It reads through the public getters, so a minimum width below 0.1 arrives as 0.1.
    ''' It then refreshes the brushes, with a full reset if any are missing.
    ''' </summary>
    Public Sub SetPropertiesToDefault(ByVal pPropertiesDefault As cPropertiesTextBox)
        With pPropertiesDefault
            mClassName = .mClassName
            mNoteType = .mNoteType
            mGUID = .mGUID
            mTextFont = CType(.TextFont.Clone, Font) 'This should be a clone
            mForeColor = .ForeColor
            ' Arrives with its alpha already applied; the update below recomputes the box colour
            ' from it and the copied transparency.
            mBackColor = .BackColor
            mAutoSize = .AutoSize
            mAutoScale = .AutoScale
            mFixed = .Fixed
            mNameOffsetXInches = .NameOffsetXInches
            mNameOffsetYInches = .NameOffsetYInches
            mTextMinWidthInches = .TextMinWidthInches
            mAllCaps = .AllCaps
            mBackColorTransparency = .BackColorTransparency
            mDisplayBorderLine = .DisplayBorderLine
            mBorderLineStyle = .BorderLineStyle.Clone
            mHiddenColor = .HiddenColor
            mHiddenFont = CType(.HiddenFont.Clone, Font) 'This should be a clone

            UpdatePensAndBrushes()
        End With

    End Sub
    ''' <summary>
    ''' Takes over identity (class name, type and GUID) as well as the look, so afterwards both
    ''' instances return the same gID.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pPropertiesNew As cPropertiesTextBox)
        With pPropertiesNew
            mClassName = .mClassName
            mNoteType = .mNoteType
            mGUID = .mGUID
        End With
        Me.SetDisplayPropertiesEqual(pPropertiesNew)
    End Sub
    ''' <summary>
    ''' Copies only the look, keeping this instance's class name, type and GUID. It calls the update
    ''' method directly, so existing brushes are recoloured, missing ones are created, and the
    ''' transparency is not clamped.
    ''' </summary>
    Public Sub SetDisplayPropertiesEqual(ByVal pPropertiesNew As cPropertiesTextBox)
        With pPropertiesNew
            mTextFont = CType(.TextFont.Clone, Font) 'This should be a clone
            mForeColor = .ForeColor
            mBackColor = .BackColor
            ' Must be copied before the update at the end, which derives the box colour from it.
            mBackColorTransparency = .BackColorTransparency
            mAutoSize = .AutoSize
            mAutoScale = .AutoScale
            mFixed = .Fixed
            mNameOffsetXInches = .NameOffsetXInches
            mNameOffsetYInches = .NameOffsetYInches
            mTextMinWidthInches = .TextMinWidthInches
            mAllCaps = .AllCaps
            mDisplayBorderLine = .DisplayBorderLine
            mBorderLineStyle = .BorderLineStyle.Clone
            mHiddenColor = .HiddenColor
            mHiddenFont = CType(.HiddenFont.Clone, Font) 'This should be a clone
            Me.UpdateDisplayPensAndBrushes()
        End With
    End Sub
    ''' <summary>
    ''' Like SetPropertiesToDefault but keeps this instance's GUID, and it reads the other
    ''' instance's fields directly, so a minimum width under 0.1 is copied as stored.
    ''' </summary>
    Public Sub CopyDefaultNoteProperties(ByVal pPropertiesDefault As cPropertiesTextBox)
        With pPropertiesDefault
            mClassName = .mClassName
            mNoteType = .mNoteType
            mTextFont = CType(.mTextFont.Clone, Font) 'This should be a clone
            mForeColor = .mForeColor
            mBackColor = .mBackColor
            mAutoSize = .mAutoSize
            mAutoScale = .mAutoScale
            mFixed = .mFixed
            mNameOffsetXInches = .mNameOffsetXInches
            mNameOffsetYInches = .mNameOffsetYInches
            mTextMinWidthInches = .mTextMinWidthInches
            mAllCaps = .mAllCaps
            mBackColorTransparency = .mBackColorTransparency
            mDisplayBorderLine = .mDisplayBorderLine
            mBorderLineStyle = .mBorderLineStyle.Clone
            mHiddenColor = .mHiddenColor
            mHiddenFont = CType(.mHiddenFont.Clone, Font) 'This should be a clone
            UpdatePensAndBrushes()
        End With
    End Sub

End Class
