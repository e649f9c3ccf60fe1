' Defines two serializable holders of formatting settings. cPropertiesRichText keeps one value of
' each of six RTF property types: character, paragraph, section, document, font and color. Its
' constructor gives each one defaults, and a read/write property returns or replaces each as a
' whole. cPropertiesTask declares two parallel sets of private task-bar drawing settings, one
' unprefixed and one prefixed Print. They cover bar style, line widths, dash and hatch styles,
' progress and completion colors, and task-name font options.
Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral
Imports Dalrelia.DalreliaRTF
#If REMOTING_SERVER Then
Imports Dalrelia.Remoting
#End If

''' <summary>
''' The Serializable attribute lets the standard .NET serializers write instances out, which also
''' requires every field type to be serializable.
''' </summary>
<Serializable()> Public Class cPropertiesRichText
    ''' <summary>
    ''' Sets defaults for every group: non-bold left-aligned text, one column, decimal page numbers,
    ''' zero margins and zero page size. Zero margins and page size are literal values here; nothing
    ''' in this constructor derives them from a printer or page.
    ''' </summary>
    Public Sub New()

        With mPropertyCharacter
            .Bold = False
            .Italic = False
            .Underline = False
        End With

        With mPropertyParagraph
            .Justification = eRtfJustification.AlignLeft
            .IndentLeftTwips = 0
            .IndentRightTwips = 0
            .IndentFirstTwips = 0
        End With

        With mPropertySection
            .Columns = 1
            .PageNumberFormat = eRtfPageNumberFormat.pgDecimal
            .PageNumberXPosTwips = 0
            .PageNumberYPosTwips = 0
        End With

        With mPropertyDocument
            .FacingPageEnabled = False
            .Landscape = False
            .MarginLeftTwips = 0
            .MarginRightTwips = 0
            .MarginTopTwips = 0
            .MarginBottomTwips = 0
            .PageHeightTwips = 0
            .PageWidthTwips = 0
        End With

        ' FontSizePointsX2 stores the size doubled, so 10 points would be stored as 20.
        With mPropertyFont
            .FontID = 0
            .FontName = "Microsoft Sans Serif"
            .FontSizePointsX2 = 17 '8.5 points
        End With

        ' Color ID 0 with Red, Green and Blue all 0 makes the default color entry black.
        With mPropertyColor
            .ColorID = 0
            .Red = 0
            .Green = 0
            .Blue = 0
        End With

    End Sub

    ''' <summary>
    ''' Each getter returns the stored field and each setter replaces it with no validation, so any
    ''' value, such as negative twips, is kept as given.
    ''' </summary>
    Public Property PropertyCharacter() As rtfCharProp
        Get
            PropertyCharacter = mPropertyCharacter
        End Get
        Set(ByVal Value As rtfCharProp)
            mPropertyCharacter = Value
        End Set
    End Property
    Public Property PropertyParagraph() As rtfParaProp
        Get
            PropertyParagraph = mPropertyParagraph
        End Get
        Set(ByVal Value As rtfParaProp)
            mPropertyParagraph = Value
        End Set
    End Property
    Public Property PropertySection() As rtfSectProp
        Get
            PropertySection = mPropertySection
        End Get
        Set(ByVal Value As rtfSectProp)
            mPropertySection = Value
        End Set
    End Property
    Public Property PropertyDocument() As rtfDocProp
        Get
            PropertyDocument = mPropertyDocument
        End Get
        Set(ByVal Value As rtfDocProp)
            mPropertyDocument = Value
        End Set
    End Property
    Public Property PropertyFont() As rtfFontProp
        Get
            PropertyFont = mPropertyFont
        End Get
        Set(ByVal Value As rtfFontProp)
            mPropertyFont = Value
        End Set
    End Property
    Public Property PropertyColor() As rtfColorProp
        Get
            PropertyColor = mPropertyColor
        End Get
        Set(ByVal Value As rtfColorProp)
            mPropertyColor = Value
        End Set
    End Property

    '-------------------------------------------------------------------
    Private mPropertyCharacter As Dalrelia.DalreliaRTF.rtfCharProp
    Private mPropertyParagraph As Dalrelia.DalreliaRTF.rtfParaProp
    Private mPropertySection As Dalrelia.DalreliaRTF.rtfSectProp
    Private mPropertyDocument As Dalrelia.DalreliaRTF.rtfDocProp
    Private mPropertyFont As Dalrelia.DalreliaRTF.rtfFontProp
    Private mPropertyColor As Dalrelia.DalreliaRTF.rtfColorProp

End Class

''' <summary>
''' Task-bar appearance is declared in two mirrored groups, unprefixed and Print-prefixed, so the
''' two can hold different styles.
''' </summary>
<Serializable()> Public Class cPropertiesTask

    '-------------------------------------------------------------------
    Private mTaskBarStyle As eTaskBarStyle
    ''' <summary>
    ''' Widths are kept in both inches and pixels; nothing here converts between them, so setting
    ''' one does not update the other.
    ''' </summary>
    Private mTaskLineWidthInches As Single
    Private mTaskLineWidthPixels As Single
    Private mTaskLineStyle As System.Drawing.Drawing2D.DashStyle
    ''' <summary>
    ''' The dash pattern arrays hold segment lengths for custom dashes and remain Nothing until
    ''' something assigns them.
    ''' </summary>
    Private mTaskLineDashPattern() As Single
    Private mTaskLineCustomStyle As System.Drawing.Drawing2D.DashStyle
    Private mTaskLineHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private mTaskLineNormalColor As System.Drawing.Color
    Private mTaskLineColor As System.Drawing.Color
    Private mTaskLineProgressStyle As System.Drawing.Drawing2D.HatchStyle
    Private mTaskLineProgressCustomStyle As System.Drawing.Drawing2D.DashStyle
    Private mTaskLineProgressWidthInches As Single
    Private mTaskLineProgressWidthPixels As Single
    Private mTaskLineProgressColor As System.Drawing.Color
    Private mTaskLineProgressDashPattern() As Single
    Private mTaskLineProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private mTaskLineProgressHatchForeColor As System.Drawing.Color
    Private mTaskLineProgressHatchBackColor As System.Drawing.Color
    Private mTaskLineProgressHatchBrush As System.Drawing.Drawing2D.HatchBrush
    Private mTaskLineProgressHatchBox As System.Drawing.Rectangle
    Private mTaskLineCompleteColor As System.Drawing.Color
    Private mTaskNameFont As System.Drawing.Font
    Private mTaskNameMultiLine As Boolean
    ''' <summary>
    ''' Task-name settings combine a font, a color, a multiline flag, a minimum length and an
    ''' all-caps flag.
    ''' </summary>
    Private mTaskNameMinLength As Single
    Private mTaskNameAllCaps As Boolean
    Private mTaskNameFontColor As System.Drawing.Color
    Private mPrintTaskBarStyle As eTaskBarStyle
    Private mPrintTaskLineWidthInches As Single
    Private mPrintTaskLineWidthPixels As Single
    Private mPrintTaskLineStyle As System.Drawing.Drawing2D.DashStyle
    Private mPrintTaskLineDashPattern() As Single
    Private mPrintTaskLineCustomStyle As System.Drawing.Drawing2D.DashStyle
    Private mPrintTaskLineHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private mPrintTaskLineNormalColor As System.Drawing.Color
    Private mPrintTaskLineColor As System.Drawing.Color
    Private mPrintTaskLineProgressStyle As System.Drawing.Drawing2D.HatchStyle
    Private mPrintTaskLineProgressCustomStyle As System.Drawing.Drawing2D.DashStyle
    ''' <summary>
    ''' The Print group has a single progress width field, where the unprefixed group keeps separate
    ''' inch and pixel widths.
    ''' </summary>
    Private mPrintTaskLineProgressWidth As Single
    Private mPrintTaskLineProgressColor As System.Drawing.Color
    Private mPrintTaskLineProgressDashPattern() As Single
    Private mPrintTaskLineProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private mPrintTaskLineProgressHatchForeColor As System.Drawing.Color
    Private mPrintTaskLineProgressHatchBackColor As System.Drawing.Color
    Private mPrintTaskLineProgressHatchBrush As System.Drawing.Drawing2D.HatchBrush
    Private mPrintTaskLineProgressHatchBox As System.Drawing.Rectangle
    Private mPrintTaskLineCompleteColor As System.Drawing.Color
    Private mPrintTaskNameFont As System.Drawing.Font
    Private mPrintTaskNameMultiLine As Boolean
    Private mPrintTaskNameMinLength As Single
    Private mPrintTaskNameAllCaps As Boolean
    Private mPrintTaskNameFontColor As System.Drawing.Color

End Class
