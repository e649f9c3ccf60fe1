Namespace DalreliaRTF
    Public Enum eRtfInternalState As Integer
        Normal
        Binary
        Hex
    End Enum
    Public Enum eRtfError As Integer
        OK
        StackUnderflow
        StackOverflow
        UnmatchedBrace
        InvalidHex
        BadTable
        Assertion
        EndOfFile
    End Enum
    Public Enum eRtfClass As Integer
        kwdCharacter
        kwdDestination
        kwdProperty
        kwdSpecial
    End Enum
    ''' <summary>
    ''' FontTable, ColorTable and Skip have 1 to 3 here and in eRtfDestination. Only the zero member
    ''' differs.
    ''' </summary>
    Public Enum eRtfDestinationState As Integer
        Normal
        FontTable
        ColorTable
        Skip
    End Enum
    Public Enum eRtfDestination As Integer
        Picture
        FontTable
        ColorTable
        Skip
    End Enum
    ''' <summary>
    ''' Max is the member count (3) and can size an array. Underline is 1 here but Italic is 1 in
    ''' eRtfField, so the values are not interchangeable.
    ''' </summary>
    Public Enum eRtfCharFields As Integer
        Bold
        Underline
        Italic
        Max
    End Enum
    Public Enum eRtfParaFields As Integer
        IndentLeft
        IndentRight
        IndentFirst
        Justification
        Max
    End Enum
    Public Enum eRtfFontFields As Integer
        FontID
        FontName
        FontSize
        FontCharSet
    End Enum
    ''' <summary>
    ''' Max equals the member count: 9 here, 4 for paragraph, 5 for section and 3 for special
    ''' fields.
    ''' </summary>
    Public Enum eRtfDocFields As Integer
        PageWidth
        PageHeight
        MarginLeft
        MarginRight
        MarginTop
        MarginBottom
        PageNumberStart
        FacingPage
        Landscape
        Max
    End Enum
    Public Enum eRtfSectFields As Integer
        Columns
        BreakType
        PageNumberX
        PageNumberY
        PageFormat
        Max
    End Enum
    Public Enum eRtfColorFields As Integer
        ColorID
        Red
        Green
        Blue
    End Enum
    ''' <summary>
    ''' Starts at 1, so zero is not a property type.
    ''' </summary>
    Public Enum eRtfPropertyType As Integer
        Character = 1
        Paragraph
        Section
        Document
        Font
        Color
    End Enum
    Public Enum eRtfPropertySize As Integer
        actnSpecial
        actnByte
        actnWord
    End Enum
    Public Enum eRtfSpecialFields As Integer
        Pard
        Plain
        Sectd
        Max
    End Enum
    ''' <summary>
    ''' One flat list of all fields, Bold 0 to ColorTable 32, so Max is 33.
    ''' </summary>
    Public Enum eRtfField As Integer
        Bold
        Italic
        Underline
        FontID
        FontSize
        FontCharSet
        IndentLeft
        IndentRight
        IndentFirst
        Columns
        ColorID
        ColorRed
        ColorGreen
        ColorBlue
        PageNumberX
        PageNumberY
        PageWidth
        PageHeight
        MarginLeft
        MarginRight
        MarginTop
        MarginBottom
        PageNumberStart
        SectionBreak
        PageFormat
        FacingPage
        Landscape
        Justification
        Pard
        Plain
        Sectd
        FontTable
        ColorTable
        Max
    End Enum
    Public Enum eRtfJustification As Integer
        AlignLeft
        AlignRight
        AlignCenter
        AlignFirst
    End Enum
    Public Enum eRtfSectionBreak As Integer
        None
        Column
        Even
        Odd
        Page
    End Enum
    Public Enum eRtfPageNumberFormat As Integer
        pgDecimal
        pgURom
        pgLRom
        pgULtr
        pgLLtr
    End Enum
    Public Enum eRtfSpecialFunction As Integer
        Binary
        Hex
        SkipDestination
    End Enum
End Namespace
