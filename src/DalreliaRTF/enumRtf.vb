' Codes for an RTF reader: its reading state and error results, keyword classes and destinations,
' and the field indexes that property changes write to. The character, paragraph, document,
' section and special field enums end in Max, which equals the number of fields listed before it.
' Names listed after Max are not counted in it. eRtfField lists the fields of every kind in one
' flat sequence, 0 to 32, with Max 33.
Namespace DalreliaRTF
    Public Enum eRtfInternalState As Integer
        Normal
        Binary
        Hex
    End Enum
    ''' <summary>
    ''' OK is 0, so a zero result means success; the seven failure codes are 1 to 7.
    ''' </summary>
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
    ''' Normal 0, FontTable 1, ColorTable 2, Skip 3. FontTable and ColorTable have the same numbers
    ''' in eRtfDestination, where 0 is Picture instead of Normal.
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
        rtfFontTable = FontTable
        rtfColorTable = ColorTable
    End Enum
    ''' <summary>
    ''' Max is 3, the number of character fields; the rtf names are aliases.
    ''' </summary>
    Public Enum eRtfCharFields As Integer
        Bold
        Underline
        Italic
        Max
        rtfBold = Bold
        rtfUnderline = Underline
        rtfItalic = Italic
    End Enum
    Public Enum eRtfParaFields As Integer
        IndentLeft
        IndentRight
        IndentFirst
        Justification
        Max
        rtfLeftIndent = IndentLeft
        rtfRightIndent = IndentRight
        rtfFirstIndent = IndentFirst
        rtfJustification = Justification
    End Enum
    Public Enum eRtfFontFields As Integer
        FontID
        FontName
        FontSize
        FontCharSet
        rtfFontNum = FontID
        rtfFontSize = FontSize
        rtfFontCharSet = FontCharSet
    End Enum
    ''' <summary>
    ''' Nine document fields, from 0 (PageWidth) to 8 (Landscape); Max is 9.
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
        rtfPaperWidth = PageWidth
        rtfPaperHeight = PageHeight
        rtfLeftMargin = MarginLeft
        rtfRightMargin = MarginRight
        rtfTopMargin = MarginTop
        rtfBottomMargin = MarginBottom
        rtfPageStarts = PageNumberStart
        rtfFacingPage = FacingPage
        rtfLandscape = Landscape
    End Enum
    Public Enum eRtfSectFields As Integer
        Columns
        BreakType
        PageNumberX
        PageNumberY
        PageFormat
        Max
        rtfColumns = Columns
        rtfSectionBreak = BreakType
        ''' <summary>
        ''' Fields 2 and 3 are the page number position ("\pgnx", "\pgny" in the symbol table);
        ''' rtfApplySectionPropertyChange stores them under these two names.
        ''' </summary>
        rtfColumnSpace = PageNumberX
        rtfPaperHeight = PageNumberY
        rtfPageNumFormat = PageFormat
    End Enum
    Public Enum eRtfColorFields As Integer
        ColorID
        Red
        Green
        Blue
        rtfColorRed = Red
        rtfColorGreen = Green
        rtfColorBlue = Blue
    End Enum
    ''' <summary>
    ''' Numbering starts at 1 (Character 1 to Color 6), so 0 names no property type.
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
        rtfPard = Pard
        ''' <summary>
        ''' Lower-case letter and roman page numbering: no special action, after Max so the
        ''' field count stays 3.
        ''' </summary>
        rtfPgnLCLtr = Max + 1
        rtfPgnLCRm = Max + 2
    End Enum
    ''' <summary>
    ''' The numbers here differ from the per-kind enums: Italic is 1 here but 2 in eRtfCharFields,
    ''' where Underline comes first.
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
        HexadecimalCharacter = Hex
        Ignore = SkipDestination
    End Enum
End Namespace
