' Holds the display settings for the planned, earned and actual series of an accounting chart:
' text color and font, line color, transparency and line style, and a flag saying whether each
' series is drawn. The constructor fills every value from My.Settings. The copy methods move
' values between instances, SaveUserDefaultSettings writes them back to the settings, and Save and
' Load write and read one binary project record in a fixed field order. Each line color carries an
' alpha of 255 minus its transparency, which the color setters apply, so transparency has to be
' assigned before the color. Text brushes exist only after UpdatePens has run.
Imports System.Drawing.Drawing2D

''' <summary>
''' The brushes and string formats marked NonSerialized are left out of formatter serialization.
''' UpdatePens recreates a series' brush and format whenever it finds that brush to be Nothing.
''' </summary>
<Serializable()> _
Public Class cPropertiesAccounting

    Private mPlannedTextColor As Color
    Private mPlannedTextFont As Font
   
    Private mEarnedTextColor As Color
    Private mEarnedTextFont As Font

    Private mActualTextColor As Color
    Private mActualTextFont As Font
   
    Private mPlannedLineColor As Color
    ''' <summary>
    ''' Transparency runs from 0 (opaque) to 255 (invisible), and the matching line color's alpha is
    ''' 255 minus it. For example, a transparency of 64 gives an alpha of 191.
    ''' </summary>
    Private mPlannedLineTransparency As Integer
    Private mEarnedLineColor As Color
    Private mEarnedLineTransparency As Integer
    Private mActualLineColor As Color
    Private mActualLineTransparency As Integer
    Private mPlannedLineStyle As cLineStyle
    Private mEarnedLineStyle As cLineStyle
    Private mActualLineStyle As cLineStyle

    ''' <summary>
    ''' The color, font and transparency setters set this flag to True, but the line-style setters
    ''' do not. The load and copy methods assign colors through those setters, so a newly
    ''' constructed instance already has the flag set to True.
    ''' </summary>
    Private mChangesNotSaved As Boolean   

    ''' <summary>
    ''' Public switches that say whether each series is drawn. Every copy method copies them and the
    ''' binary record stores them. The True initializers are overwritten by LoadUserDefaultSettings
    ''' during construction.
    ''' </summary>
    Public mDrawChartAccountingPlanned As Boolean = True
    Public mDrawChartAccountingEarned As Boolean = True
    Public mDrawChartAccountingActual As Boolean = True

    <NonSerialized()> Private mPlannedTextBrush As SolidBrush
    <NonSerialized()> Private mEarnedTextBrush As SolidBrush
    <NonSerialized()> Private mActualTextBrush As SolidBrush

    ''' <summary>
    ''' This initial format has no trimming. UpdatePens replaces it with an ellipsis-trimming format
    ''' the first time it creates the matching brush.
    ''' </summary>
    <NonSerialized()> Private mPlannedTextFormat As StringFormat = New StringFormat
    <NonSerialized()> Private mEarnedTextFormat As StringFormat = New StringFormat
    <NonSerialized()> Private mActualTextFormat As StringFormat = New StringFormat


    Public Sub New()
        LoadUserDefaultSettings()
    End Sub

    Public Property PlannedLineColor() As Color
        Get
            Return mPlannedLineColor
        End Get
        Set(ByVal value As Color)
            ' Any alpha in the incoming value is discarded and rebuilt from the current
            ' transparency. For example, with transparency 100, assigning opaque red stores
            ' ARGB(155, 255, 0, 0).
            mPlannedLineColor = Color.FromArgb(255 - mPlannedLineTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property PlannedTextColor() As Color
        Get
            Return mPlannedTextColor
        End Get
        Set(ByVal value As Color)
            mPlannedTextColor = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property PlannedTextFont() As Font
        Get
            Return mPlannedTextFont
        End Get
        Set(ByVal value As Font)
            mPlannedTextFont = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property PlannedLineColorRGB() As System.Drawing.Color
        Get
            ' Returns only the RGB parts with full alpha, because FromArgb with three arguments
            ' uses 255. Callers therefore see the hue without the transparency.
            Return Color.FromArgb(mPlannedLineColor.R, mPlannedLineColor.G, mPlannedLineColor.B)
        End Get
        Set(ByVal value As Color)
            mPlannedLineColor = Color.FromArgb(255 - mPlannedLineTransparency, value)
            mChangesNotSaved = True

        End Set
    End Property

    Public Property PlannedLineTransparency() As Integer
        Get
            Return mPlannedLineTransparency
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are clamped rather than rejected. For example, 300 becomes 255,
            ' which gives alpha 0, a fully transparent line; -5 becomes 0, which gives an opaque
            ' line.
            If value < 0 Then value = 0
            If value > 255 Then value = 255
            mPlannedLineTransparency = value
            ' Reapplies the new alpha to the existing RGB, so the color and the transparency field
            ' always agree after this setter runs.
            mPlannedLineColor = Color.FromArgb(255 - value, mPlannedLineColor)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property EarnedLineColor() As System.Drawing.Color
        Get
            Return mEarnedLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' Works the same way as PlannedLineColor: the incoming alpha is replaced by 255 minus
            ' the earned transparency.
            mEarnedLineColor = Color.FromArgb(255 - mEarnedLineTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property EarnedTextColor() As System.Drawing.Color
        Get
            Return mEarnedTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mEarnedTextColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property EarnedTextFont() As Font
        Get
            Return mEarnedTextFont
        End Get
        Set(ByVal value As Font)
            mEarnedTextFont = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property EarnedLineColorRGB() As System.Drawing.Color
        Get
            ' Strips the alpha in the same way as PlannedLineColorRGB, returning an opaque color.
            Return Color.FromArgb(mEarnedLineColor.R, mEarnedLineColor.G, mEarnedLineColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mEarnedLineColor = Color.FromArgb(255 - mEarnedLineTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property EarnedLineTransparency() As Integer
        Get
            Return mEarnedLineTransparency
        End Get
        Set(ByVal value As Integer)
            ' Clamped to 0 to 255, and the earned line color's alpha is then rebuilt from it.
            If value < 0 Then value = 0
            If value > 255 Then value = 255
            mEarnedLineTransparency = value
            mEarnedLineColor = Color.FromArgb(255 - value, mEarnedLineColor)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property ActualLineColor() As System.Drawing.Color
        Get
            Return mActualLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            ' The actual-series alpha comes from mActualLineTransparency, so that value has to be
            ' set before this one.
            mActualLineColor = Color.FromArgb(255 - mActualLineTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ActualTextColor() As System.Drawing.Color
        Get
            Return mActualTextColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mActualTextColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ActualTextFont() As Font
        Get
            Return mActualTextFont
        End Get
        Set(ByVal value As Font)
            mActualTextFont = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ActualLineColorRGB() As System.Drawing.Color
        Get
            Return Color.FromArgb(mActualLineColor.R, mActualLineColor.G, mActualLineColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mActualLineColor = Color.FromArgb(255 - mActualLineTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property ActualLineTransparency() As Integer
        Get
            Return mActualLineTransparency
        End Get
        Set(ByVal value As Integer)
            ' Clamped the same way as the other transparencies. The line color below is updated to
            ' keep the two consistent.
            If value < 0 Then value = 0
            If value > 255 Then value = 255
            mActualLineTransparency = value
            mActualLineColor = Color.FromArgb(255 - value, mActualLineColor)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property PlannedLineStyle() As cLineStyle
        Get
            Return mPlannedLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            ' Stores the reference without copying it and without setting mChangesNotSaved, so the
            ' caller and this object share one cLineStyle.
            mPlannedLineStyle = value
        End Set
    End Property

    Public Property EarnedLineStyle() As cLineStyle
        Get
            Return mEarnedLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mEarnedLineStyle = value
        End Set
    End Property

    Public Property ActualLineStyle() As cLineStyle
        Get
            Return mActualLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mActualLineStyle = value
        End Set
    End Property

    ''' <summary>
    ''' Asks each cLineStyle to refresh its pen, then syncs the text brushes with the current text
    ''' colors. The line styles must already exist. Call this after construction, Load or any text
    ''' color change so drawing picks up the new values; the constructor itself does not call it.
    ''' </summary>
    Public Sub UpdatePens()
        mPlannedLineStyle.UpdatePen()
        mEarnedLineStyle.UpdatePen()
        mActualLineStyle.UpdatePen()

        If mPlannedTextBrush Is Nothing Then
            ' The format is rebuilt only when the brush is missing, that is on the first call or
            ' after deserialization. Later calls keep the existing format and any flags set
            ' through PlannedTextFormatFlags.
            mPlannedTextFormat = New StringFormat
            mPlannedTextFormat.Trimming = StringTrimming.EllipsisCharacter
            mPlannedTextBrush = New SolidBrush(mPlannedTextColor)
        Else
            ' Reuses the existing brush and only changes its color, so no new GDI brush is created
            ' on repeated calls.
            mPlannedTextBrush.Color = mPlannedTextColor
        End If

        If mEarnedTextBrush Is Nothing Then
            mEarnedTextFormat = New StringFormat
            mEarnedTextFormat.Trimming = StringTrimming.EllipsisCharacter
            mEarnedTextBrush = New SolidBrush(mEarnedTextColor)
        Else
            mEarnedTextBrush.Color = mEarnedTextColor
        End If

        If mActualTextBrush Is Nothing Then
            mActualTextFormat = New StringFormat
            mActualTextFormat.Trimming = StringTrimming.EllipsisCharacter
            mActualTextBrush = New SolidBrush(mActualTextColor)
        Else      
            mActualTextBrush.Color = mActualTextColor
        End If
    End Sub

    'Save the accounting display options as default
    Public Sub SaveUserDefaultSettings()

        ' Only assigns values to My.Settings; nothing here calls My.Settings.Save. The three draw
        ' flags are not written here, although LoadUserDefaultSettings reads them.
        With My.Settings

            'Accounting default Options
            .AccountingPlannedTextColor = mPlannedTextColor
            .AccountingPlannedTextFont = mPlannedTextFont
            .AccountingPlannedLineColorTransparency = mPlannedLineTransparency
            ' The stored line color already includes its alpha. When it is read back, the color
            ' setter recomputes the alpha from the saved transparency.
            .AccountingPlannedLineColor = mPlannedLineColor
            .AccountingPlannedLineWidthInches = mPlannedLineStyle.LineWidthInches
            .AccountingPlannedLineDashStyle = mPlannedLineStyle.LineDashStyle
       
            .AccountingEarnedTextColor = mEarnedTextColor
            .AccountingEarnedTextFont = mEarnedTextFont
            .AccountingEarnedLineColorTransparency = mEarnedLineTransparency
            .AccountingEarnedLineColor = mEarnedLineColor
            .AccountingEarnedLineWidthInches = mEarnedLineStyle.LineWidthInches
            .AccountingEarnedLineDashStyle = mEarnedLineStyle.LineDashStyle
       
            .AccountingActualTextColor = mActualTextColor
            .AccountingActualTextFont = mActualTextFont
            .AccountingActualLineColorTransparency = mActualLineTransparency
            .AccountingActualLineColor = mActualLineColor
            .AccountingActualLineWidthInches = mActualLineStyle.LineWidthInches
            .AccountingActualLineDashStyle = mActualLineStyle.LineDashStyle
        
        End With
    End Sub

    ''' <summary>
    ''' Copies another instance's values into this one while keeping this instance's own cLineStyle
    ''' objects, which are updated in place through UpdatePen. Fonts are shared by reference, not
    ''' cloned. It finishes with UpdatePens, so this object's brushes reflect the copied text
    ''' colors.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pPropertiesNew As cPropertiesAccounting)
        With pPropertiesNew
            mPlannedTextColor = .mPlannedTextColor
            mPlannedTextFont = .mPlannedTextFont
            mPlannedLineTransparency = .mPlannedLineTransparency
            ' Transparency was copied first, so the setter recomputes the same alpha the source
            ' color already carries and the result equals the source color.
            PlannedLineColor = .mPlannedLineColor
            ' The pen color passed in is this object's freshly set line color, not the source
            ' style's LineColor.
            mPlannedLineStyle.UpdatePen(mPlannedLineColor, .mPlannedLineStyle.LineWidthInches, .mPlannedLineStyle.LineDashStyle)

            mEarnedTextColor = .mEarnedTextColor
            mEarnedTextFont = .mEarnedTextFont
            mEarnedLineTransparency = .mEarnedLineTransparency
            EarnedLineColor = .mEarnedLineColor
            mEarnedLineStyle.UpdatePen(mEarnedLineColor, .mEarnedLineStyle.LineWidthInches, .mEarnedLineStyle.LineDashStyle)

            mActualTextColor = .mActualTextColor
            mActualTextFont = .mActualTextFont
            mActualLineTransparency = .mActualLineTransparency
            ActualLineColor = .mActualLineColor
            mActualLineStyle.UpdatePen(mActualLineColor, .mActualLineStyle.LineWidthInches, .mActualLineStyle.LineDashStyle)

            mDrawChartAccountingPlanned = .mDrawChartAccountingPlanned
            mDrawChartAccountingEarned = .mDrawChartAccountingEarned
            mDrawChartAccountingActual = .mDrawChartAccountingActual

            UpdatePens()

        End With
    End Sub

    ''' <summary>
    ''' Runs from the constructor, so the settings must be readable whenever an instance is created.
    ''' It creates new cLineStyle objects sized with sPixelsXPerInch.
    ''' </summary>
    Public Sub LoadUserDefaultSettings()

        With My.Settings

            'Accounting default Options
            mPlannedTextColor = .AccountingPlannedTextColor
            mPlannedTextFont = .AccountingPlannedTextFont
            ' Loaded before the color so that the PlannedLineColor setter applies the saved
            ' transparency as alpha.
            mPlannedLineTransparency = .AccountingPlannedLineColorTransparency
            PlannedLineColor = .AccountingPlannedLineColor
            mPlannedLineStyle = New cLineStyle(mPlannedLineColor, .AccountingPlannedLineWidthInches, .AccountingPlannedLineDashStyle, sPixelsXPerInch)

            mEarnedTextColor = .AccountingEarnedTextColor
            mEarnedTextFont = .AccountingEarnedTextFont
            mEarnedLineTransparency = .AccountingEarnedLineColorTransparency
            EarnedLineColor = .AccountingEarnedLineColor
            mEarnedLineStyle = New cLineStyle(mEarnedLineColor, .AccountingEarnedLineWidthInches, .AccountingEarnedLineDashStyle, sPixelsXPerInch)

            mActualTextColor = .AccountingActualTextColor
            mActualTextFont = .AccountingActualTextFont
            mActualLineTransparency = .AccountingActualLineColorTransparency
            ActualLineColor = .AccountingActualLineColor
            mActualLineStyle = New cLineStyle(mActualLineColor, .AccountingActualLineWidthInches, .AccountingActualLineDashStyle, sPixelsXPerInch)

            mDrawChartAccountingPlanned = .AccountingDrawChartPlanned
            mDrawChartAccountingEarned = .AccountingDrawChartEarned
            mDrawChartAccountingActual = .AccountingDrawChartActual
        End With
    End Sub

    ''' <summary>
    ''' The reverse of SetPropertiesEqual: it pushes this object's values into pDefaultProperties
    ''' and updates that object's existing line styles in place. Pens take this object's line-style
    ''' LineColor. UpdatePens is not called on the target, so its brushes keep their old colors
    ''' until it is called.
    ''' </summary>
    Public Sub SaveDisplayLineStylesToDefault(ByVal pDefaultProperties As cPropertiesAccounting)
        With pDefaultProperties

            .mPlannedTextColor = mPlannedTextColor
            .mPlannedTextFont = mPlannedTextFont
            .mPlannedLineTransparency = mPlannedLineTransparency
            ' Assigned through the target's setter, so the alpha comes from the transparency
            ' copied on the line above.
            .PlannedLineColor = mPlannedLineColor
            .mEarnedTextColor = mEarnedTextColor
            .mEarnedTextFont = mEarnedTextFont
            .mEarnedLineTransparency = mEarnedLineTransparency
            .EarnedLineColor = mEarnedLineColor

            .mActualTextColor = mActualTextColor
            .mActualTextFont = mActualTextFont
            .mActualLineTransparency = mActualLineTransparency
            .ActualLineColor = mActualLineColor

            ' Each target line style must already exist, because UpdatePen is called on it
            ' directly.
            .mPlannedLineStyle.UpdatePen(mPlannedLineStyle.LineColor, mPlannedLineStyle.LineWidthInches, mPlannedLineStyle.LineDashStyle)
            .mEarnedLineStyle.UpdatePen(mEarnedLineStyle.LineColor, mEarnedLineStyle.LineWidthInches, mEarnedLineStyle.LineDashStyle)
            .mActualLineStyle.UpdatePen(mActualLineStyle.LineColor, mActualLineStyle.LineWidthInches, mActualLineStyle.LineDashStyle)

            .mDrawChartAccountingPlanned = mDrawChartAccountingPlanned
            .mDrawChartAccountingEarned = mDrawChartAccountingEarned
            .mDrawChartAccountingActual = mDrawChartAccountingActual

        End With
    End Sub

    ''' <summary>
    ''' Copies from another instance but clones the fonts and line styles, so later changes to
    ''' either object's fonts or styles do not affect the other. UpdatePens is then called to bring
    ''' this object's brushes in line with the copied colors.
    ''' </summary>
    Private Sub LoadDisplayProperties(ByVal pDefaultProperties As cPropertiesAccounting)
        With pDefaultProperties
            mPlannedTextColor = .mPlannedTextColor
            mPlannedTextFont = .mPlannedTextFont.Clone
            mPlannedLineTransparency = .mPlannedLineTransparency
            PlannedLineColor = .mPlannedLineColor
            ' Replaces the style object rather than updating it, so any pen held from the old
            ' style is no longer the one this object refreshes.
            mPlannedLineStyle = .mPlannedLineStyle.Clone

            mEarnedTextColor = .mEarnedTextColor
            mEarnedTextFont = .mEarnedTextFont.Clone
            mEarnedLineTransparency = .mEarnedLineTransparency
            EarnedLineColor = .mEarnedLineColor
            mEarnedLineStyle = .mEarnedLineStyle.Clone

            mActualTextColor = .mActualTextColor
            mActualTextFont = .mActualTextFont.Clone
            mActualLineTransparency = .mActualLineTransparency
            ActualLineColor = .mActualLineColor
            mActualLineStyle = .mActualLineStyle.Clone

            mDrawChartAccountingPlanned = .mDrawChartAccountingPlanned
            mDrawChartAccountingEarned = .mDrawChartAccountingEarned
            mDrawChartAccountingActual = .mDrawChartAccountingActual

            UpdatePens()

        End With
    End Sub

    'Clone the properties object...
    Public Function Clone() As cPropertiesAccounting
        ' The constructor runs LoadUserDefaultSettings first, and every field below then
        ' overwrites those values. The copy's brushes are not created here, so UpdatePens has to
        ' be called on it before drawing text.
        Dim newPropertiesAccounting As cPropertiesAccounting = New cPropertiesAccounting
        With newPropertiesAccounting
            .mPlannedTextColor = Me.mPlannedTextColor
            ' The planned and earned fonts are cloned, while the actual font below is assigned by
            ' reference and so is shared with this instance.
            .mPlannedTextFont = Me.mPlannedTextFont.Clone
            .mPlannedLineTransparency = mPlannedLineTransparency
            .PlannedLineColor = mPlannedLineColor
            ' Cloning the line style gives the copy a pen that can change independently of this
            ' object's pen.
            .mPlannedLineStyle = mPlannedLineStyle.Clone

            .mEarnedTextColor = Me.mEarnedTextColor
            .mEarnedTextFont = Me.mEarnedTextFont.Clone
            .mEarnedLineTransparency = Me.mEarnedLineTransparency
            .EarnedLineColor = Me.mEarnedLineColor
            .mEarnedLineStyle = Me.mEarnedLineStyle.Clone

            .mActualTextColor = Me.mActualTextColor
            .mActualTextFont = Me.mActualTextFont
            .mActualLineTransparency = Me.mActualLineTransparency
            .ActualLineColor = mActualLineColor
            .mActualLineStyle = mActualLineStyle.Clone

            .mDrawChartAccountingPlanned = mDrawChartAccountingPlanned
            .mDrawChartAccountingEarned = mDrawChartAccountingEarned
            .mDrawChartAccountingActual = mDrawChartAccountingActual
        End With

        Return newPropertiesAccounting

    End Function

    ''' <summary>
    ''' Writes one record: a type byte, three line styles, three line colors as ARGB Int32s, three
    ''' transparency Int32s, then a text color and a font for each series, three draw flags and an
    ''' Int32 end marker. Load reads the same order, so any change must be made in both. On an
    ''' exception it shows a message box and returns False, leaving whatever was already written in
    ''' the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recPropertiesAccounting))

                SaveLineStyle(pBF, mPlannedLineStyle)
                SaveLineStyle(pBF, mEarnedLineStyle)
                SaveLineStyle(pBF, mActualLineStyle)

                ' ToArgb keeps the alpha, so transparency is stored both inside this color and as
                ' its own value below.
                .Write(mPlannedLineColor.ToArgb)
                .Write(mEarnedLineColor.ToArgb)
                .Write(mActualLineColor.ToArgb)

                .Write(mPlannedLineTransparency)
                .Write(mEarnedLineTransparency)
                .Write(mActualLineTransparency)

                .Write(mPlannedTextColor.ToArgb)
                SaveFont(pBF, mPlannedTextFont)
                .Write(mEarnedTextColor.ToArgb)
                SaveFont(pBF, mEarnedTextFont)
                .Write(mActualTextColor.ToArgb)
                SaveFont(pBF, mActualTextFont)

                .Write(mDrawChartAccountingPlanned)
                .Write(mDrawChartAccountingEarned)
                .Write(mDrawChartAccountingActual)

                ' The end marker lets Load check that it consumed exactly the fields written here.
                .Write(CInt(eEndRecordType.recPropertiesAccounting))
            End With

            Return True

        Catch ex As System.Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save PropertyAccounting - Error Saving")
            MsgBox("Error Saving Accounting Properties:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the record written by Save, in the same order. It returns False for a wrong leading
    ''' byte (the byte stays consumed), a bad end marker or any exception. Fields are assigned
    ''' directly, bypassing the setters, so stored colors keep their saved alpha and
    ''' mChangesNotSaved is not touched. Brushes are not rebuilt here.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordType As Byte
        Dim lMethodName As String
        Dim lRecordTerminator As Integer

        With pBF
            Try
                lRecordType = .ReadByte
                ' The byte is compared with the enum value written by Save, which is converted to
                ' a Byte there.
                If lRecordType = eRecordType.recPropertiesAccounting Then
                    mPlannedLineStyle = LoadLineStyle(pProject, pBF)

                    mEarnedLineStyle = LoadLineStyle(pProject, pBF)
                    mActualLineStyle = LoadLineStyle(pProject, pBF)

                    ' Colors are read in the same order as the line styles above: planned, earned,
                    ' actual.
                    mPlannedLineColor = LoadColor(pBF)
                    mEarnedLineColor = LoadColor(pBF)
                    mActualLineColor = LoadColor(pBF)

                    mPlannedLineTransparency = .ReadInt32()
                    mEarnedLineTransparency = .ReadInt32()
                    mActualLineTransparency = .ReadInt32()

                    mPlannedTextColor = LoadColor(pBF)
                    mPlannedTextFont = LoadFont(pProject, pBF)
                    mEarnedTextColor = LoadColor(pBF)
                    mEarnedTextFont = LoadFont(pProject, pBF)
                    mActualTextColor = LoadColor(pBF)
                    mActualTextFont = LoadFont(pProject, pBF)

                    mDrawChartAccountingPlanned = .ReadBoolean
                    mDrawChartAccountingEarned = .ReadBoolean
                    mDrawChartAccountingActual = .ReadBoolean
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyAccounting - Invalid Record")
                    Return False
                End If

                If DebugLevel1 > 6 Then
                    lMethodName = "Loaded PropertyAccounting"
                    LogMessage(LogFileName, lMethodName)
                End If
                ' Files with a load version build below 126 were read here without an end marker,
                ' so the terminator is read and checked only from build 126 on.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lRecordTerminator = .ReadInt32()
                    If lRecordTerminator = eEndRecordType.recPropertiesAccounting Then
                        Return True
                    Else
                        ' A mismatched marker means the field layout did not match. The fields
                        ' already read keep their values even though False is returned.
                        MsgBox("Error Reading Accounting Properties Record")
                        Return False
                    End If
                End If

                Return True

            Catch ex As System.Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cAccountingChart - " & ex.Message)
                Return False
            End Try
        End With
    End Function

    ''' <summary>
    ''' The getter returns whatever format object is currently held, which changes when UpdatePens
    ''' first creates a brush.
    ''' </summary>
    Public Property PlannedTextFormat() As StringFormat
        Get
            PlannedTextFormat = mPlannedTextFormat
        End Get
        Set(ByVal value As StringFormat)
            mPlannedTextFormat = value
        End Set
    End Property
    ''' <summary>
    ''' Flags are set on the current format object. If they are set before the first UpdatePens,
    ''' that call replaces the object and the flags are lost.
    ''' </summary>
    Public Property PlannedTextFormatFlags() As StringFormatFlags
        Get
            PlannedTextFormatFlags = mPlannedTextFormat.FormatFlags
        End Get
        Set(ByVal value As StringFormatFlags)
            mPlannedTextFormat.FormatFlags = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until UpdatePens has run. A brush assigned here is later recolored, not replaced, by
    ''' UpdatePens.
    ''' </summary>
    Public Property PlannedTextBrush() As SolidBrush
        Get
            PlannedTextBrush = mPlannedTextBrush
        End Get
        Set(ByVal value As SolidBrush)
            mPlannedTextBrush = value
        End Set
    End Property

    Public Property EarnedTextFormat() As StringFormat
        Get
            EarnedTextFormat = mEarnedTextFormat
        End Get
        Set(ByVal value As StringFormat)
            mEarnedTextFormat = value
        End Set
    End Property
    ''' <summary>
    ''' Reads or writes the flags of the earned format currently held, with the same loss rule as
    ''' the planned flags.
    ''' </summary>
    Public Property EarnedTextFormatFlags() As StringFormatFlags
        Get
            EarnedTextFormatFlags = mEarnedTextFormat.FormatFlags
        End Get
        Set(ByVal value As StringFormatFlags)
            mEarnedTextFormat.FormatFlags = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this to Nothing makes the next UpdatePens rebuild both the earned brush and its
    ''' string format.
    ''' </summary>
    Public Property EarnedTextBrush() As SolidBrush
        Get
            EarnedTextBrush = mEarnedTextBrush
        End Get
        Set(ByVal value As SolidBrush)
            mEarnedTextBrush = value
        End Set
    End Property

    Public Property ActualTextFormat() As StringFormat
        Get
            ActualTextFormat = mActualTextFormat
        End Get
        Set(ByVal value As StringFormat)
            mActualTextFormat = value
        End Set
    End Property
    ''' <summary>
    ''' Acts on mActualTextFormat as it is now, so this must not run while that field is Nothing,
    ''' such as after deserialization and before UpdatePens.
    ''' </summary>
    Public Property ActualTextFormatFlags() As StringFormatFlags
        Get
            ActualTextFormatFlags = mActualTextFormat.FormatFlags
        End Get
        Set(ByVal value As StringFormatFlags)
            mActualTextFormat.FormatFlags = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing this brush keeps the current actual format, because UpdatePens recreates the
    ''' format only when the brush is Nothing.
    ''' </summary>
    Public Property ActualTextBrush() As SolidBrush
        Get
            ActualTextBrush = mActualTextBrush
        End Get
        Set(ByVal value As SolidBrush)
            mActualTextBrush = value
        End Set
    End Property

End Class
