''' <summary>
''' Turns RTF text into a list of lines, each made of text blocks that carry the character,
''' paragraph, font and colour settings in force when the text was read, and draws those lines into
''' a rectangle. Both constructors build two lookup tables: keywords map to a class and an index,
''' and property indices map to a type, field and size. RtfParse walks the text one character at a
''' time. Braces push and pop a snapshot of the formatting state, backslashes are resolved through
''' the tables into property changes, literal characters or destination switches, and plain
''' characters are buffered into blocks. Font and colour tables met along the way are collected for
''' later "\f" and "\cf" lookups, line feeds close lines, and Draw stacks the finished lines
''' downward.
''' </summary>
<Serializable()>
Public Class cRichText
	''' <summary>
	''' Builds a second parser through the parameterless constructor, so the copy gets its own
	''' keyword and property tables, then copies the parse state across so the copy can continue
	''' parsing or drawing from the same position.
	''' </summary>
	Public Function Clone() As cRichText
		Dim lNew As New cRichText
		With lNew
			.mGroupCount = Me.mGroupCount
			.mSkipDestIfUnknown = Me.mSkipDestIfUnknown
			.cbBin = Me.cbBin
			Me.lParam = Me.lParam
			.mDestinationState = Me.mDestinationState
			.mInternalState = Me.mInternalState
			.mPropertyCharacter = Me.mPropertyCharacter
			.mPropertyParagraph = Me.mPropertyParagraph
			.mPropertySection = Me.mPropertySection
			.mPropertyDocument = Me.mPropertyDocument
			.mPropertyFont = Me.mPropertyFont
			.mPropertyColor = Me.mPropertyColor
			.mBlockText = Me.mBlockText
			.mRtfBlock = Me.mRtfBlock
			' The line being built and the format, line and colour collections go through their
			' own Clone methods; plain values and structures are assigned directly.
			.mRtfLine = Me.mRtfLine.Clone
			.mRtfFormats = Me.mRtfFormats.Clone
			.mRtfLines = Me.mRtfLines.Clone
			.mRtfColors = Me.mRtfColors.Clone
			' The previous line is Nothing until Draw has run, so it is cloned only when set.
			.mRtfPrevLine = If(Me.mRtfPrevLine Is Nothing, Nothing, Me.mRtfPrevLine.Clone)
			.mRtfBlockWritingText = Me.mRtfBlockWritingText
			.rtfGrp = Me.rtfGrp.Clone
			' Stack.Clone makes a shallow copy that keeps the push order, so restores on the copy
			' pop the same snapshots in the same order.
			.rtfGroups = CType(Me.rtfGroups.Clone, Stack)
			.mTextChars = Me.mTextChars.Clone
			.mTextLength = Me.mTextLength
			.mStartPtr = Me.mStartPtr
			.mEndPtr = Me.mEndPtr
			.iMaxSymbols = Me.iMaxSymbols
		End With

		Return lNew

	End Function
	''' <summary>
	''' Current brace depth: RtfGroupSave raises it and RtfGroupRestore lowers it, and RtfParse
	''' reports a nonzero value at the end as an unmatched brace.
	''' </summary>
	Private mGroupCount As Integer
	''' <summary>
	''' Set by the "\*" keyword; if the next keyword is not in the symbol table, the current
	''' destination is skipped. Any keyword that is found clears it.
	''' </summary>
	Private mSkipDestIfUnknown As Boolean = False
	''' <summary>
	''' Count of characters left in binary mode, decremented on each RtfParseChar call.
	''' </summary>
	Private cbBin As Long
	''' <summary>
	''' Digits of the last numeric keyword parameter without its sign; "\bin" takes its length from
	''' here.
	''' </summary>
	Private lParam As Long
	''' <summary>
	''' Where characters and property changes go: normal text, the font table, the colour table, or
	''' nowhere (Skip).
	''' </summary>
	Private mDestinationState As DalreliaRTF.eRtfDestinationState
	''' <summary>
	''' Normal, Hex (two hex digits pending after "\'") or Binary (cbBin raw characters pending).
	''' </summary>
	Private mInternalState As DalreliaRTF.eRtfInternalState
	''' <summary>
	''' Running formatting state, changed by keywords, saved on "{" and restored on "}".
	''' </summary>
	Private mPropertyCharacter As DalreliaRTF.rtfCharProp
	Private mPropertyParagraph As DalreliaRTF.rtfParaProp
	Private mPropertySection As DalreliaRTF.rtfSectProp
	Private mPropertyDocument As DalreliaRTF.rtfDocProp
	Private mPropertyFont As DalreliaRTF.rtfFontProp
	Private mPropertyColor As DalreliaRTF.rtfColorProp
	''' <summary>
	''' Text gathered since the last formatting change; rtfBlockSave turns it into a block and
	''' empties it.
	''' </summary>
	Private mBlockText As String
	''' <summary>
	''' Holds the format and colour picked by the last "\f" and "\cf" lookups; they are saved and
	''' restored with each group.
	''' </summary>
	Private mRtfBlock As New DalreliaRTF.rtfBlock
	''' <summary>
	''' The line now being filled with blocks; it is added to mRtfLines at each line feed and at the
	''' end of the text.
	''' </summary>
	Private mRtfLine As New cRichTextLine
	''' <summary>
	''' Fonts collected from the font table, in order, and looked up by "\f".
	''' </summary>
	Private mRtfFormats As New colRichTextFormats
	Private mRtfLines As New colRichTextLines
	''' <summary>
	''' Colours collected from the colour table, one per ";", and looked up by "\cf".
	''' </summary>
	Private mRtfColors As New colRichTextColors
	''' <summary>
	''' The last line passed to Draw; it is handed to each line's Draw as the previous line.
	''' </summary>
	Private mRtfPrevLine As cRichTextLine
	''' <summary>
	''' True once RtfParseChar has buffered text that rtfBlockSave has not yet stored.
	''' </summary>
	Private mRtfBlockWritingText As Boolean = False
	Private rtfGrp As New DalreliaRTF.rtfGroup
	''' <summary>
	''' Snapshots pushed by RtfGroupSave on each "{" and popped by RtfGroupRestore on each "}".
	''' </summary>
	Private rtfGroups As New Stack
	''' <summary>
	''' The input as characters; mStartPtr is the next index to read and never passes mTextLength.
	''' </summary>
	Private mTextChars() As Char
	Private mTextLength As Integer
	Private mStartPtr As Integer = 0
	Private mEndPtr As Integer
	''' <summary>
	''' Indexed by the Index of property-class symbols, so the position of each entry matters.
	''' </summary>
	Private rtfProperties() As DalreliaRTF.rtfProperty
	''' <summary>
	''' Searched in order by rtfTranslateKeyWord; the first exact, case-sensitive keyword match
	''' wins.
	''' </summary>
	Private rtfSymbols() As DalreliaRTF.rtfSymbol
	Private iMaxSymbols As Integer

	''' <summary>
	''' Builds the tables and parses pRtfText at once; the lines parsed up to any error stay in
	''' RtfLines.
	''' </summary>
	Public Sub New(pRtfText As String)

		' The position in this array is the index a property symbol refers to. For example "fs"
		' has Index 4, which selects the fifth entry, a word-sized Font property with field 2.
		' Entries 28 to 30 have size actnSpecial and type 0; rtfApplyPropertyChange sends
		' actnSpecial entries to rtfParseSpecialProperty. This list must stay identical to the one
		' in the parameterless constructor.
		rtfProperties = New DalreliaRTF.rtfProperty() _
						{RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Character, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Character, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Character, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Font, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Font, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Font, 3), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Paragraph, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Paragraph, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Paragraph, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Section, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Color, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Color, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Color, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Color, 3), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Section, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Section, 3), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 2), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 3), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 4), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 5), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
										DalreliaRTF.eRtfPropertyType.Document, 6), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Section, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Section, 4), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Document, 7), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Document, 8), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
										DalreliaRTF.eRtfPropertyType.Paragraph, 3), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 0), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 1), _
						RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 2)}
		' Each entry holds a keyword, a default value, a flag that forces the default, a class and
		' an index. For properties, the index points into rtfProperties; for characters, it is the
		' character code sent to RtfParseChar; for destinations and specials, it is passed to
		' their handlers. Example: "b" has default 1 and no forcing, so "\b" turns bold on and
		' "\b0" turns it off. "qc" forces 2, so any number after it is ignored. Hex returns
		' hexadecimal digits as text, so two keywords here are "A" and "D".
		rtfSymbols = New DalreliaRTF.rtfSymbol() _
					 {RtfAddSymbol("b", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 0), _
					 RtfAddSymbol("u", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("ul", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("ulnone", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("i", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 1), _
					 RtfAddSymbol("f", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 3), _
					 RtfAddSymbol("fs", 17, False, DalreliaRTF.eRtfClass.kwdProperty, 4), _
					 RtfAddSymbol("fcharset", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 5), _
					 RtfAddSymbol("li", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 6), _
					 RtfAddSymbol("ri", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 7), _
					 RtfAddSymbol("fi", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 8), _
					 RtfAddSymbol("cols", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 9), _
					 RtfAddSymbol("cf", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 10), _
					 RtfAddSymbol("red", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 11), _
					 RtfAddSymbol("green", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 12), _
					 RtfAddSymbol("blue", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 13), _
					 RtfAddSymbol("sbknone", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkcol", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkeven", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkodd", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkpage", 4, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("pgnx", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 14), _
					 RtfAddSymbol("pgny", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 15), _
					 RtfAddSymbol("pgndec", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnucrm", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnlcrm", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnucltr", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnlcltr", 4, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pard", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 28), _
					 RtfAddSymbol("qc", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("ql", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("qr", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("qj", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("paperw", 12240, False, DalreliaRTF.eRtfClass.kwdProperty, 16), _
					 RtfAddSymbol("paperh", 15480, False, DalreliaRTF.eRtfClass.kwdProperty, 17), _
					 RtfAddSymbol("margl", 1800, False, DalreliaRTF.eRtfClass.kwdProperty, 18), _
					 RtfAddSymbol("margr", 1800, False, DalreliaRTF.eRtfClass.kwdProperty, 19), _
					 RtfAddSymbol("margt", 1440, False, DalreliaRTF.eRtfClass.kwdProperty, 20), _
					 RtfAddSymbol("margb", 1440, False, DalreliaRTF.eRtfClass.kwdProperty, 21), _
					 RtfAddSymbol("pgnstart", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 22), _
					 RtfAddSymbol("facingp", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 25), _
					 RtfAddSymbol("landscape", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 26), _
					 RtfAddSymbol("par", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol(Hex(10), 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol(Hex(13), 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol("tab", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 9), _
					 RtfAddSymbol("ldblquote", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW(""""c)), _
					 RtfAddSymbol("rdblquote", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW(""""c)), _
					 RtfAddSymbol("bin", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 0), _
					 RtfAddSymbol("*", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 2), _
					 RtfAddSymbol("'", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 1), _
					 RtfAddSymbol("author", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("buptim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("colortbl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 2), _
					 RtfAddSymbol("comment", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("creatim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("doccomm", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("fonttbl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 1), _
					 RtfAddSymbol("footer", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerf", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerr", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footnote", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftncn", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftnsep", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftnsepc", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("header", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerf", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerr", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("info", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("keywords", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("operator", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("pict", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("printim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("private1", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("revtim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("rxe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("stylesheet", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("subject", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("tc", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("title", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("txe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("xe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("{", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("{"c)), _
					 RtfAddSymbol("}", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("}"c)), _
					 RtfAddSymbol("\", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("\"c))}
		' rtfTranslateKeyWord scans up to this count, so it must be reset whenever rtfSymbols is
		' rebuilt.
		iMaxSymbols = rtfSymbols.Length
		' The error code is kept in a local and not returned from the constructor.
		Dim lError As DalreliaRTF.eRtfError = RtfParse(pRtfText)
	End Sub

	''' <summary>
	''' Builds the same tables without parsing, for Clone or for a later RtfParse call.
	''' </summary>
	Public Sub New()

		rtfProperties = New DalreliaRTF.rtfProperty() _
									{RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Character, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Character, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Character, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Font, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Font, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Font, 3), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Paragraph, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Paragraph, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Paragraph, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Section, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Color, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Color, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Color, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Color, 3), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Section, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Section, 3), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 2), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 3), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 4), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 5), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnWord, _
													DalreliaRTF.eRtfPropertyType.Document, 6), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Section, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Section, 4), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Document, 7), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Document, 8), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnByte, _
													DalreliaRTF.eRtfPropertyType.Paragraph, 3), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 0), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 1), _
									RtfAddProperty(DalreliaRTF.eRtfPropertySize.actnSpecial, 0, 2)}
		rtfSymbols = New DalreliaRTF.rtfSymbol() _
					 {RtfAddSymbol("b", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 0), _
					 RtfAddSymbol("u", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("ul", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("ulnone", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 2), _
					 RtfAddSymbol("i", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 1), _
					 RtfAddSymbol("f", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 3), _
					 RtfAddSymbol("fs", 17, False, DalreliaRTF.eRtfClass.kwdProperty, 4), _
					 RtfAddSymbol("fcharset", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 5), _
					 RtfAddSymbol("li", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 6), _
					 RtfAddSymbol("ri", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 7), _
					 RtfAddSymbol("fi", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 8), _
					 RtfAddSymbol("cols", 1, False, DalreliaRTF.eRtfClass.kwdProperty, 9), _
					 RtfAddSymbol("cf", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 10), _
					 RtfAddSymbol("red", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 11), _
					 RtfAddSymbol("green", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 12), _
					 RtfAddSymbol("blue", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 13), _
					 RtfAddSymbol("sbknone", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkcol", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkeven", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkodd", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("sbkpage", 4, True, DalreliaRTF.eRtfClass.kwdProperty, 23), _
					 RtfAddSymbol("pgnx", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 14), _
					 RtfAddSymbol("pgny", 0, False, DalreliaRTF.eRtfClass.kwdProperty, 15), _
					 RtfAddSymbol("pgndec", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnucrm", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnlcrm", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnucltr", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pgnlcltr", 4, True, DalreliaRTF.eRtfClass.kwdProperty, 24), _
					 RtfAddSymbol("pard", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 28), _
					 RtfAddSymbol("qc", 2, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("ql", 0, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("qr", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("qj", 3, True, DalreliaRTF.eRtfClass.kwdProperty, 27), _
					 RtfAddSymbol("paperw", 12240, False, DalreliaRTF.eRtfClass.kwdProperty, 16), _
					 RtfAddSymbol("paperh", 15480, False, DalreliaRTF.eRtfClass.kwdProperty, 17), _
					 RtfAddSymbol("margl", 1800, False, DalreliaRTF.eRtfClass.kwdProperty, 18), _
					 RtfAddSymbol("margr", 1800, False, DalreliaRTF.eRtfClass.kwdProperty, 19), _
					 RtfAddSymbol("margt", 1440, False, DalreliaRTF.eRtfClass.kwdProperty, 20), _
					 RtfAddSymbol("margb", 1440, False, DalreliaRTF.eRtfClass.kwdProperty, 21), _
					 RtfAddSymbol("pgnstart", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 22), _
					 RtfAddSymbol("facingp", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 25), _
					 RtfAddSymbol("landscape", 1, True, DalreliaRTF.eRtfClass.kwdProperty, 26), _
					 RtfAddSymbol("par", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol(Hex(10), 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol(Hex(13), 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 10), _
					 RtfAddSymbol("tab", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, 9), _
					 RtfAddSymbol("ldblquote", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW(""""c)), _
					 RtfAddSymbol("rdblquote", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW(""""c)), _
					 RtfAddSymbol("bin", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 0), _
					 RtfAddSymbol("*", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 2), _
					 RtfAddSymbol("'", 0, False, DalreliaRTF.eRtfClass.kwdSpecial, 1), _
					 RtfAddSymbol("author", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("buptim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("colortbl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 2), _
					 RtfAddSymbol("comment", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("creatim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("doccomm", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("fonttbl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 1), _
					 RtfAddSymbol("footer", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerf", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footerr", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("footnote", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftncn", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftnsep", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("ftnsepc", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("header", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerf", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerl", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("headerr", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("info", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("keywords", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("operator", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("pict", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("printim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("private1", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("revtim", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("rxe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("stylesheet", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("subject", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("tc", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("title", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("txe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("xe", 0, False, DalreliaRTF.eRtfClass.kwdDestination, 3), _
					 RtfAddSymbol("{", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("{"c)), _
					 RtfAddSymbol("}", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("}"c)), _
					 RtfAddSymbol("\", 0, False, DalreliaRTF.eRtfClass.kwdCharacter, AscW("\"c))}
		' Sets the scan limit for rtfTranslateKeyWord.
		iMaxSymbols = rtfSymbols.Length
	End Sub
	''' <summary>
	''' The collection RtfParse fills; the same object is returned each time, so callers see lines
	''' added by later parsing.
	''' </summary>
	Public ReadOnly Property RtfLines As colRichTextLines
		Get
			Return mRtfLines
		End Get
	End Property
	''' <summary>
	''' Packs size, type and field into one property-table entry; a property's field number is read
	''' by the handler that matches its type.
	''' </summary>
	Private Function RtfAddProperty(pSize As DalreliaRTF.eRtfPropertySize, _
							 pType As DalreliaRTF.eRtfPropertyType, pField As Integer) _
							 As DalreliaRTF.rtfProperty

		Dim lItem As DalreliaRTF.rtfProperty
		Try
			With lItem
				.Size = pSize
				.Type = pType
				.Field = pField
			End With
			Return lItem
		Catch e As Exception
			Debug.Print("RTF AddProperty Error: {0}", e)
		End Try
	End Function

	''' <summary>
	''' Packs one symbol-table entry; pPass true means DefaultValue replaces any parameter written
	''' in the text.
	''' </summary>
	Private Function RtfAddSymbol(pKeyWord As String, pValue As Integer, _
						   pPass As Boolean, pClass As DalreliaRTF.eRtfClass, _
						   pIndex As Integer) As DalreliaRTF.rtfSymbol

		Dim lItem As DalreliaRTF.rtfSymbol
		Try
			With lItem
				.KeyWord = pKeyWord
				.DefaultValue = pValue
				.DefaultPass = pPass
				.KeyWordClass = pClass
				.Index = pIndex
			End With
			Return lItem
		Catch e As Exception
			Debug.Print("RTF AddSymbol Error: {0}", e)
		End Try

	End Function
	''' <summary>
	''' Main loop: reads one character, then routes it by internal state. Binary characters go
	''' straight to RtfParseChar. Otherwise braces, backslashes and raw line breaks are handled
	''' first, and anything else is text or a pending hex digit. mStartPtr keeps its value between
	''' calls, and starts at 0 on a new instance. Returns the first non-OK code from a helper, or a
	''' brace-balance result at the end.
	''' </summary>
	Public Function RtfParse(pText As String) As DalreliaRTF.eRtfError
		Dim ch As Char
		Dim lError As DalreliaRTF.eRtfError
		' Hex digits still needed for the current "\'" escape; iHexValue holds the value built so
		' far.
		Dim cNumber As Integer = 2
		Dim iHexValue As Integer = 0
		mTextChars = pText.ToCharArray
		mTextLength = mTextChars.Length
		Do While mStartPtr < mTextLength
			ch = mTextChars(mStartPtr)
			mStartPtr += 1
			' Checked before each character, so parsing stops once the group depth has gone below
			' zero.
			If mGroupCount < 0 Then
				Return DalreliaRTF.eRtfError.StackUnderflow
			End If


			' In Binary mode, braces and backslashes are data too, so they skip the Select and go
			' straight to RtfParseChar.
			If mInternalState = DalreliaRTF.eRtfInternalState.Binary Then
				lError = RtfParseChar(ch)
				If lError <> DalreliaRTF.eRtfError.OK Then Return lError
			Else
				Select Case ch
					Case "{"
						lError = RtfGroupSave()
						If lError <> DalreliaRTF.eRtfError.OK Then Return lError
					Case "}"
						' Pending text is stored before the group closes, so it keeps the
						' formatting of the group it was typed in.
						If mRtfBlockWritingText Then rtfBlockSave()
						lError = RtfGroupRestore()
						If lError <> DalreliaRTF.eRtfError.OK Then Return lError
					Case "\"
						' Text is stored before a keyword can change formatting. For example, in
						' "plain \b bold", the block "plain " is saved unbolded and "bold" goes
						' into a new block.
						If mRtfBlockWritingText Then rtfBlockSave()
						lError = rtfParseKeyWord()
						If lError <> DalreliaRTF.eRtfError.OK Then Return lError
					' Raw line breaks in RTF source are layout only; lines are ended by "\par",
					' which becomes a line feed.
					Case vbCr, vbLf
					'do nothing when encountering carriage returns or new lines
					Case Else
						If mInternalState = DalreliaRTF.eRtfInternalState.Normal Then
							lError = RtfParseChar(ch)
							If lError <> DalreliaRTF.eRtfError.OK Then Return lError
						Else
							' After "\'", the next two characters form one character code, read
							' high digit first.
							If mInternalState = DalreliaRTF.eRtfInternalState.Hex Then
								' Shifting by four makes room for the next digit. For "\'e9": 'e'
								' gives 14, then '9' gives 14 * 16 + 9 = 233.
								iHexValue = iHexValue << 4
								If Char.IsDigit(ch) Then
									iHexValue = iHexValue + (Char.GetNumericValue(ch) -
														 Char.GetNumericValue("0"c))
								ElseIf Char.IsLower(ch) Then
									' Any character that is not 0-9, a-f or A-F ends parsing with
									' InvalidHex; spaces and punctuation fail the A-F range test.
									If ch < "a"c Or ch > "f"c Then
										Return DalreliaRTF.eRtfError.InvalidHex
									End If
									iHexValue = iHexValue + (AscW(ch) - AscW("a"c) + 10)
								Else
									If ch < "A"c Or ch > "F"c Then
										Return DalreliaRTF.eRtfError.InvalidHex
									End If
									iHexValue = iHexValue + (AscW(ch) - AscW("A"c) + 10)
								End If
								' When the count reaches zero, both digits are in: the character
								' is emitted, the counter and value are reset for the next escape,
								' and the state returns to Normal.
								cNumber -= 1
								If cNumber = 0 Then
									lError = RtfParseChar(Chr(iHexValue))
									If lError <> DalreliaRTF.eRtfError.OK Then Return lError
									cNumber = 2
									iHexValue = 0
									mInternalState = DalreliaRTF.eRtfInternalState.Normal
								End If
							Else
								Return DalreliaRTF.eRtfError.Assertion
							End If
						End If
				End Select
			End If
		Loop
		' A last paragraph without a closing "\par" still becomes a line.
		If mRtfBlockWritingText Then rtfBlockSave()
		' Adds the final line only if it holds a block, so text ending in "\par" does not add an
		' extra empty line.
		If mRtfLine.RtfBlocks.Count > 0 Then
			RtfLines.Add(mRtfLine)
			mRtfLine = New cRichTextLine
		End If
		' A leftover positive depth means more "{" than "}". For example, "{\rtf1 {x}" ends at
		' depth 1 and returns UnmatchedBrace.
		If mGroupCount < 0 Then
			Return DalreliaRTF.eRtfError.StackUnderflow
		ElseIf mGroupCount > 0 Then
			Return DalreliaRTF.eRtfError.UnmatchedBrace
		Else
			Return DalreliaRTF.eRtfError.OK
		End If
	End Function

	''' <summary>
	''' Reads the keyword after a backslash (letters), an optional signed number, and one optional
	''' space delimiter, then passes them to rtfTranslateKeyWord. fParam tells it whether a number
	''' was written, so that defaults apply only when needed.
	''' </summary>
	Private Function rtfParseKeyWord() As DalreliaRTF.eRtfError
		Dim fParam As Boolean = False
		Dim ch As Char
		Dim lError As DalreliaRTF.eRtfError
		Dim pParam As Integer = 0
		Dim pKeyWord As String = ""
		Dim sParam As String = ""
		Dim fNeg As Boolean = False

		' A backslash as the last character has no keyword after it.
		If mStartPtr >= mTextLength Then Return DalreliaRTF.eRtfError.EndOfFile
		ch = mTextChars(mStartPtr)
		mStartPtr += 1

		' A non-letter after the backslash is a one-character control symbol such as "\{", "\'" or
		' "\*", and never takes a parameter.
		If Not Char.IsLetter(ch) Then
			pKeyWord = ch
			Return rtfTranslateKeyWord(pKeyWord, 0, fParam)
		End If

		' Collects letters until a non-letter. ch is left on the first character after the
		' keyword, which may be a sign, a digit, the delimiter, or the start of the next token.
		Do While Char.IsLetter(ch) And mStartPtr < mTextLength
			pKeyWord += ch
			ch = mTextChars(mStartPtr)
			mStartPtr += 1
		Loop

		'a hyphen marks a negative parameter
		If ch = "-"c Then
			fNeg = True
			' The character after the hyphen is read before the end-of-text check.
			ch = mTextChars(mStartPtr)
			mStartPtr += 1
			If mStartPtr >= mTextLength Then Return DalreliaRTF.eRtfError.EndOfFile
		End If
		'check if digit
		If Char.IsDigit(ch) Then
			' Digits are collected the same way as letters. For example, "\fs24 x" gives keyword
			' "fs" and parameter 24, with ch left on the space.
			fParam = True
			Do While Char.IsDigit(ch) And mStartPtr < mTextLength
				sParam += ch
				ch = mTextChars(mStartPtr)
				mStartPtr += 1
			Loop
			' pParam gets the sign applied below; lParam keeps the unsigned value for "\bin".
			pParam = Val(sParam)
			lParam = CLng(sParam)
			If fNeg Then pParam = pParam * -1
		End If
		' A single space after a keyword belongs to the keyword and is consumed. Any other
		' character steps back one place so the main loop reads it again; in "\b\i", the second
		' backslash is reread.
		If ch <> " "c Then
			mStartPtr -= 1
		End If

		lError = rtfTranslateKeyWord(pKeyWord, pParam, fParam)
		Return lError
	End Function
	''' <summary>
	''' Handles "\bin", "\*" and "\'". Inside a skipped destination only "\bin" is acted on, so
	''' binary data there is still counted out instead of being scanned for braces.
	''' </summary>
	Private Function rtfParseSpecialKeyWord(pKeyWord As DalreliaRTF.eRtfSpecialFunction) As DalreliaRTF.eRtfError
		If mDestinationState = DalreliaRTF.eRtfDestinationState.Skip And
			pKeyWord <> DalreliaRTF.eRtfSpecialFunction.Binary Then Return DalreliaRTF.eRtfError.OK
		Select Case pKeyWord
			Case DalreliaRTF.eRtfSpecialFunction.Binary
				' Binary mode then lasts for lParam characters, counted down in RtfParseChar.
				mInternalState = DalreliaRTF.eRtfInternalState.Binary
				cbBin = lParam
			Case DalreliaRTF.eRtfSpecialFunction.Ignore
				' Marks the next keyword: if it is unknown, rtfTranslateKeyWord turns the
				' destination to Skip.
				mSkipDestIfUnknown = True
				Exit Select
			Case DalreliaRTF.eRtfSpecialFunction.HexadecimalCharacter
				' The next two text characters are read as hex digits by RtfParse.
				mInternalState = DalreliaRTF.eRtfInternalState.Hex
				Exit Select
			Case Else
				Return DalreliaRTF.eRtfError.BadTable
		End Select
		Return DalreliaRTF.eRtfError.OK
	End Function
	''' <summary>
	''' Looks up the keyword and dispatches it by class. Unknown keywords are ignored, except right
	''' after "\*", where they cause the group's destination to be skipped. Example: "{\*\generator
	''' x;}" is not in the table, so the destination becomes Skip and "x;" is dropped until "}"
	''' restores the saved destination.
	''' </summary>
	Private Function rtfTranslateKeyWord(pKeyWord As String,
				 pKeyWordParameter As Integer, pPassParameter As Boolean) As DalreliaRTF.eRtfError
		Dim iCounter As Integer
		Dim lError As DalreliaRTF.eRtfError

		Dim iFirst As Integer
		Dim iLast As Integer
		Dim rtfSym As DalreliaRTF.rtfSymbol
		Try
			'search the symbol table
			iFirst = 0
			iLast = iMaxSymbols - 1
			iCounter = iFirst
			Do While iCounter <= iLast
				rtfSym = rtfSymbols(iCounter)
				' The match is exact and case-sensitive, so "B" does not match "b".
				If pKeyWord = rtfSym.KeyWord Then
					' Any recognized keyword cancels a pending "\*", even when the keyword is
					' handled normally.
					mSkipDestIfUnknown = False
					Select Case rtfSym.KeyWordClass
						Case DalreliaRTF.eRtfClass.kwdProperty
							' The default is used when the symbol forces it or when no number was
							' written. Examples: "\fs" alone gives 17, "\fs24" gives 24, and
							' "\qc5" still gives 2.
							If rtfSym.DefaultPass Or pPassParameter = False Then
								pKeyWordParameter = rtfSym.DefaultValue
							End If
							lError = rtfApplyPropertyChange(rtfSym.Index, pKeyWordParameter)
						Case DalreliaRTF.eRtfClass.kwdCharacter
							' The symbol's Index is a character code. "par" gives code 10, which
							' RtfParseChar treats as end of line, and "\{" gives a literal brace.
							lError = RtfParseChar(Chr(rtfSym.Index))
						Case DalreliaRTF.eRtfClass.kwdDestination
							lError = rtfChangeDestination(rtfSym.Index)
						Case DalreliaRTF.eRtfClass.kwdSpecial
							lError = rtfParseSpecialKeyWord(rtfSym.Index)
						Case Else
							lError = DalreliaRTF.eRtfError.BadTable
					End Select
					Return lError
				End If
				iCounter += 1
			Loop

			' Reached only when no symbol matched, since a match returns from inside the loop.
			If iCounter >= iMaxSymbols Then
				If mSkipDestIfUnknown Then 'if true skip destination
					mDestinationState = DalreliaRTF.eRtfDestinationState.Skip
				End If
				mSkipDestIfUnknown = False
				lError = DalreliaRTF.eRtfError.OK
			Else
				lError = DalreliaRTF.eRtfError.BadTable
			End If
		Catch ex As Exception
			Debug.Print("cRichText:rtfTranslateKeyword Error ->{0}", ex.Message)
			lError = DalreliaRTF.eRtfError.BadTable
		End Try
		Return lError
	End Function

	''' <summary>
	''' Turns a property symbol's index into a table entry and routes the parameter to the handler
	''' for that entry's type, passing the entry's field and size. Property keywords inside a
	''' skipped destination change nothing.
	''' </summary>
	Private Function rtfApplyPropertyChange(ByVal pSymbolIndex As DalreliaRTF.eRtfField,
	 pKeyWordParam As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Dim lProperty As DalreliaRTF.rtfProperty

		'make sure the destination is valid
		If mDestinationState = DalreliaRTF.eRtfDestinationState.Skip Then Return lError

		' Guards against a symbol index beyond the 31 entries that the constructors build.
		If pSymbolIndex > rtfProperties.Length - 1 Then Return DalreliaRTF.eRtfError.BadTable
		lProperty = rtfProperties(pSymbolIndex)
		Select Case lProperty.Type
			Case DalreliaRTF.eRtfPropertyType.Document
				lError = rtfApplyDocPropertyChange(lProperty.Field, pKeyWordParam, lProperty.Size)
			Case DalreliaRTF.eRtfPropertyType.Section
				lError = rtfApplySectionPropertyChange(lProperty.Field, pKeyWordParam,
														   lProperty.Size)
			Case DalreliaRTF.eRtfPropertyType.Paragraph
				lError = rtfApplyParagraphPropertyChange(lProperty.Field, pKeyWordParam,
														 lProperty.Size)
			Case DalreliaRTF.eRtfPropertyType.Character
				lError = rtfApplyCharacterPropertyChange(lProperty.Field, pKeyWordParam,
														 lProperty.Size)
			Case DalreliaRTF.eRtfPropertyType.Font
				lError = rtfApplyFontPropertyChange(lProperty.Field, pKeyWordParam,
													lProperty.Size)
			Case DalreliaRTF.eRtfPropertyType.Color
				lError = rtfApplyColorPropertyChange(lProperty.Field, pKeyWordParam,
													 lProperty.Size)
			Case Else
				' Only entries marked actnSpecial may reach rtfParseSpecialProperty; any other
				' unmatched type is a table error.
				If lProperty.Size <> DalreliaRTF.eRtfPropertySize.actnSpecial Then Return DalreliaRTF.eRtfError.BadTable
				lError = rtfParseSpecialProperty(lProperty.Field, _
					pKeyWordParam, lProperty.Size)

		End Select
		Return lError
	End Function
	''' <summary>
	''' Handles property entries with no value-holding field. "\pard" resets justification to left
	''' and leaves indents unchanged; two other fields are accepted with no effect, and anything
	''' else returns BadTable.
	''' </summary>
	Private Function rtfParseSpecialProperty(ByVal pFieldIndex As DalreliaRTF.eRtfSpecialFields,
							 ByVal pValue As Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Select Case pFieldIndex
			Case DalreliaRTF.eRtfSpecialFields.rtfPard
				mPropertyParagraph.Justification = DalreliaRTF.eRtfJustification.AlignLeft
			Case DalreliaRTF.eRtfSpecialFields.rtfPgnLCLtr
			Case DalreliaRTF.eRtfSpecialFields.rtfPgnLCRm
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' In body text, "\f" picks a collected font and "\fs" resizes the current format, with sizes
	''' in half-points. Inside the font table, the same keywords only record ID, size and charset,
	''' which RtfFontActionEnd uses when the font entry's group closes. In any other destination
	''' this returns BadTable.
	''' </summary>
	Private Function rtfApplyFontPropertyChange(ByVal pfieldindex As DalreliaRTF.eRtfFontFields _
		, ByVal pValue As Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Dim lFont As cRichTextFormat
		Select Case mDestinationState
			Case DalreliaRTF.eRtfDestinationState.Normal
				Select Case pfieldindex
					Case DalreliaRTF.eRtfFontFields.rtfFontNum
						' Looks the font number up in the collected table; if no entry comes back,
						' the current font settings stay unchanged.
						lFont = mRtfFormats(pValue)
						If lFont IsNot Nothing Then
							mRtfBlock.Format = lFont
							mPropertyFont.FontID = pValue
							mPropertyFont.FontName = lFont.Name
							' Applies the current half-point size to the selected format. For
							' example, a stored size of 24 gives 12 points.
							lFont.FontSizePoints = mPropertyFont.FontSizePointsX2 / 2
							lFont = Nothing
						End If
					Case DalreliaRTF.eRtfFontFields.rtfFontSize
						' "\fs0" and negative sizes are ignored. A size is stored only when a
						' format has already been selected, because the format object is updated
						' alongside it.
						If pValue > 0 Then
							lFont = mRtfBlock.Format
							If lFont IsNot Nothing Then
								mPropertyFont.FontSizePointsX2 = pValue
								lFont.FontSizePoints = pValue / 2
							End If
						End If

					Case DalreliaRTF.eRtfFontFields.rtfFontCharSet
						mPropertyFont.FontCharSet = pValue

					Case Else
						lError = DalreliaRTF.eRtfError.BadTable
				End Select
			' Font-table values collect in mPropertyFont until the inner group closes.
			Case DalreliaRTF.eRtfDestinationState.FontTable
				Select Case pfieldindex
					Case DalreliaRTF.eRtfFontFields.rtfFontNum
						mPropertyFont.FontID = pValue
					Case DalreliaRTF.eRtfFontFields.rtfFontSize
						mPropertyFont.FontSizePointsX2 = pValue
					Case DalreliaRTF.eRtfFontFields.rtfFontCharSet
						mPropertyFont.FontCharSet = pValue
					Case Else
						lError = DalreliaRTF.eRtfError.BadTable
				End Select
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' In body text, "\cf" picks a collected colour and copies its components into the current
	''' state. Inside the colour table, "\red", "\green" and "\blue" set one component each, and
	''' RtfParseChar appends the colour at each ";".
	''' </summary>
	Private Function rtfApplyColorPropertyChange(pfieldindex As DalreliaRTF.eRtfColorFields, pValue As Integer,
	 pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Dim lColor As cRichTextColor
		Select Case mDestinationState
			Case DalreliaRTF.eRtfDestinationState.Normal
				If pfieldindex = DalreliaRTF.eRtfColorFields.ColorID Then
					' If the lookup returns no colour, the current colour is left as it was.
					lColor = mRtfColors(pValue)
					If lColor IsNot Nothing Then
						mRtfBlock.RtfColor = lColor
						mPropertyColor.ColorID = pValue
						mPropertyColor.Red = lColor.Red
						mPropertyColor.Green = lColor.Green
						mPropertyColor.Blue = lColor.Blue
						lColor = Nothing
					End If
				Else
					lError = DalreliaRTF.eRtfError.BadTable
				End If
			' Components are not cleared after each ";", so an entry that omits one repeats the
			' previous entry's value.
			Case DalreliaRTF.eRtfDestinationState.ColorTable
				Select Case pfieldindex
					Case DalreliaRTF.eRtfColorFields.rtfColorRed
						mPropertyColor.Red = pValue
					Case DalreliaRTF.eRtfColorFields.rtfColorGreen
						mPropertyColor.Green = pValue
					Case DalreliaRTF.eRtfColorFields.rtfColorBlue
						mPropertyColor.Blue = pValue
					Case Else
						lError = DalreliaRTF.eRtfError.BadTable
				End Select
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' Bold, underline and italic are on for any nonzero parameter, so "\b" (default 1) and "\b5"
	''' set bold, and "\b0" clears it.
	''' </summary>
	Private Function rtfApplyCharacterPropertyChange(ByVal pFieldIndex As _
	Integer, ByVal pValue As Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Select Case pFieldIndex
			Case DalreliaRTF.eRtfCharFields.rtfBold
				mPropertyCharacter.Bold = Not pValue = 0
			Case DalreliaRTF.eRtfCharFields.rtfUnderline
				mPropertyCharacter.Underline = Not pValue = 0
			Case DalreliaRTF.eRtfCharFields.rtfItalic
				mPropertyCharacter.Italic = Not pValue = 0
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' Stores indents in twips and the justification code as given. For example, "\qr" forces 1 and
	''' "\qj" forces 3.
	''' </summary>
	Private Function rtfApplyParagraphPropertyChange(pFieldIndex As DalreliaRTF.eRtfParaFields, pValue As _
		Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Select Case pFieldIndex
			Case DalreliaRTF.eRtfParaFields.rtfLeftIndent
				mPropertyParagraph.IndentLeftTwips = pValue
			Case DalreliaRTF.eRtfParaFields.rtfRightIndent
				mPropertyParagraph.IndentRightTwips = pValue
			Case DalreliaRTF.eRtfParaFields.rtfFirstIndent
				mPropertyParagraph.IndentFirstTwips = pValue
			Case DalreliaRTF.eRtfParaFields.rtfJustification
				mPropertyParagraph.Justification = pValue
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' Copies section keyword values into the section state by field: column count, break type,
	''' page-number position and page-number format.
	''' </summary>
	Private Function rtfApplySectionPropertyChange(pFieldIndex As DalreliaRTF.eRtfSectFields, _
						    pValue As Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Select Case pFieldIndex
			Case DalreliaRTF.eRtfSectFields.rtfColumns
				mPropertySection.Columns = pValue
			Case DalreliaRTF.eRtfSectFields.rtfSectionBreak
				mPropertySection.BreakType = pValue
			Case DalreliaRTF.eRtfSectFields.rtfColumnSpace
				mPropertySection.PageNumberXPosTwips = pValue
			Case DalreliaRTF.eRtfSectFields.rtfPaperHeight
				mPropertySection.PageNumberYPosTwips = pValue
			Case DalreliaRTF.eRtfSectFields.rtfPageNumFormat
				mPropertySection.PageNumberFormat = pValue
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' Copies document layout values such as paper size and margins in twips. Facing pages and
	''' landscape become flags that are true for any nonzero value.
	''' </summary>
	Private Function rtfApplyDocPropertyChange(pFieldIndex As DalreliaRTF.eRtfDocFields, _
									 pValue As Integer, pSize As Integer) As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError = DalreliaRTF.eRtfError.OK
		Select Case pFieldIndex
			Case DalreliaRTF.eRtfDocFields.rtfPaperWidth
				mPropertyDocument.PageWidthTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfPaperHeight
				mPropertyDocument.PageHeightTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfLeftMargin
				mPropertyDocument.MarginLeftTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfRightMargin
				mPropertyDocument.MarginRightTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfTopMargin
				mPropertyDocument.MarginTopTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfBottomMargin
				mPropertyDocument.MarginBottomTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfPageStarts
				' Holds the page number given by "\pgnstart", which defaults to 1.
				mPropertyDocument.StartingPageNumberTwips = pValue
			Case DalreliaRTF.eRtfDocFields.rtfFacingPage
				mPropertyDocument.FacingPageEnabled = Not pValue = 0
			Case DalreliaRTF.eRtfDocFields.rtfLandscape
				mPropertyDocument.Landscape = Not pValue = 0
			Case Else
				lError = DalreliaRTF.eRtfError.BadTable
		End Select
		Return lError
	End Function
	''' <summary>
	''' Switches where later characters go. The font and colour tables get their own states, and
	''' every other listed destination is skipped until its group closes. Once skipping, nested
	''' destinations stay skipped. The previous state comes back from the group snapshot on "}".
	''' </summary>
	Private Function rtfChangeDestination(pDestination As DalreliaRTF.eRtfDestination) As DalreliaRTF.eRtfError
		If mDestinationState = DalreliaRTF.eRtfDestinationState.Skip Then Return DalreliaRTF.eRtfError.OK
		Select Case pDestination
			Case DalreliaRTF.eRtfDestination.rtfFontTable
				mDestinationState = DalreliaRTF.eRtfDestinationState.FontTable
			Case DalreliaRTF.eRtfDestination.rtfColorTable
				mDestinationState = DalreliaRTF.eRtfDestinationState.ColorTable
			Case Else
				mDestinationState = DalreliaRTF.eRtfDestinationState.Skip
		End Select
		Return DalreliaRTF.eRtfError.OK
	End Function
	''' <summary>
	''' Pushes a copy of the whole formatting state, plus the current format and colour selection,
	''' before a "{" group starts, so that changes made inside the group can be undone on "}". Any
	''' exception is reported as StackOverflow.
	''' </summary>
	Private Function RtfGroupSave() As DalreliaRTF.eRtfError
		Try
			rtfGrp = New DalreliaRTF.rtfGroup
			With rtfGrp
				.CharProp = mPropertyCharacter
				.ParaProp = mPropertyParagraph
				.SectionProp = mPropertySection
				.DocProp = mPropertyDocument
				.FontProp = mPropertyFont
				.ColorProp = mPropertyColor
				.DestinationState = mDestinationState
				.InternalState = mInternalState
				.Format = mRtfBlock.Format
				.RtfColor = mRtfBlock.RtfColor
			End With
			rtfGroups.Push(rtfGrp)
			mGroupCount += 1
			' A new group starts in Normal internal state, so a hex or binary mode cannot carry
			' over into it.
			mInternalState = DalreliaRTF.eRtfInternalState.Normal
			Return DalreliaRTF.eRtfError.OK
		Catch ex As Exception
			Debug.Print("RtfGroupSave Error: {0}", ex)
			Return DalreliaRTF.eRtfError.StackOverflow
		End Try
	End Function
	''' <summary>
	''' Pops the snapshot saved by the matching "{", ends any destination action, then puts the
	''' saved state back. An empty stack returns StackUnderflow, and mGroupCount is left unchanged.
	''' </summary>
	Private Function RtfGroupRestore() As DalreliaRTF.eRtfError
		Dim lError As DalreliaRTF.eRtfError
		Try
			If rtfGroups.Count <= 0 Then Return DalreliaRTF.eRtfError.StackUnderflow
			rtfGrp = CType(rtfGroups.Pop, DalreliaRTF.rtfGroup)
			mGroupCount -= 1
			' The destination action ends before the snapshot is restored, because restoring
			' replaces the font and colour values that the action would use.
			If mDestinationState <> rtfGrp.DestinationState Then
				lError = RtfGroupActionEnd(mDestinationState)
				If lError <> DalreliaRTF.eRtfError.OK Then Return lError
			ElseIf mDestinationState = DalreliaRTF.eRtfDestinationState.FontTable Then
				lError = RtfFontActionEnd()
			End If

			' This restore also undoes the font ID and name set inside the group, which is why
			' RtfFontActionEnd must run first.
			mPropertyCharacter = rtfGrp.CharProp
			mPropertyParagraph = rtfGrp.ParaProp
			mPropertySection = rtfGrp.SectionProp
			mPropertyDocument = rtfGrp.DocProp
			mPropertyFont = rtfGrp.FontProp
			mPropertyColor = rtfGrp.ColorProp
			mDestinationState = rtfGrp.DestinationState
			mInternalState = rtfGrp.InternalState
			mRtfBlock.Format = rtfGrp.Format
			mRtfBlock.RtfColor = rtfGrp.RtfColor
			Return DalreliaRTF.eRtfError.OK
		Catch ex As Exception
			Debug.Print("RtfGroupSave Error: {0}", ex)
			Return DalreliaRTF.eRtfError.StackOverflow
		End Try

	End Function
	''' <summary>
	''' Called at each ";" in the colour table. Appends the current red, green and blue values as
	''' the next colour entry and makes it the current colour.
	''' </summary>
	Private Function RtfColorActionEnd() As DalreliaRTF.eRtfError
		Dim lColor As New cRichTextColor(mPropertyColor.Red, mPropertyColor.Green, _
								   mPropertyColor.Blue)
		mRtfBlock.RtfColor = lColor
		mRtfColors.Add(lColor)
		lColor = Nothing
		Return DalreliaRTF.eRtfError.OK
	End Function
	''' <summary>
	''' Creates a format from the font ID, name and half-point size collected in the current
	''' font-table group, styled from the current character flags. It becomes the current format and
	''' the next entry in the table that "\f" looks up.
	''' </summary>
	Private Function RtfFontActionEnd() As DalreliaRTF.eRtfError
		Dim lFont As New cRichTextFormat(mPropertyFont.FontID, mPropertyFont.FontName, _
										 mPropertyFont.FontSizePointsX2 / 2, RtfFontStyle)
		' When no "\fs" was seen, the half-point size is taken from the new format's reported
		' size, doubled.
		If mPropertyFont.FontSizePointsX2 = 0 Then mPropertyFont.FontSizePointsX2 =
			lFont.FontSizePoints * 2
		mRtfBlock.Format = lFont
		mRtfFormats.Add(lFont)
		lFont = Nothing
		Return DalreliaRTF.eRtfError.OK
	End Function
	''' <summary>
	''' Handles a group that changes destination when it closes. No destination does anything here
	''' at present; font and colour entries are stored by RtfFontActionEnd and RtfColorActionEnd.
	''' </summary>
	Private Function RtfGroupActionEnd(pRDS As DalreliaRTF.eRtfDestinationState) As DalreliaRTF.eRtfError
		Select Case pRDS
			Case DalreliaRTF.eRtfDestinationState.FontTable

			Case DalreliaRTF.eRtfDestinationState.ColorTable

			Case Else
		End Select
		Return DalreliaRTF.eRtfError.OK
	End Function
	''' <summary>
	''' Combines the current character flags into one FontStyle, starting from zero (Regular). For
	''' example, bold and underline give Bold Or Underline.
	''' </summary>
	Private Function RtfFontStyle() As System.Drawing.FontStyle
		Dim pFontStyle As FontStyle
		If mPropertyCharacter.Bold Then pFontStyle = FontStyle.Bold
		If mPropertyCharacter.Italic Then pFontStyle = pFontStyle Or FontStyle.Italic
		If mPropertyCharacter.Underline Then pFontStyle = pFontStyle Or FontStyle.Underline
		Return pFontStyle
	End Function
	''' <summary>
	''' Stores the buffered text as one block on the current line, with copies of every property set
	''' and a new format and colour made from the current font and colour values. It then empties
	''' the buffer and clears the writing flag. With an empty buffer it does nothing, so calling it
	''' twice is harmless.
	''' </summary>
	Private Function rtfBlockSave() As DalreliaRTF.eRtfError
		If mBlockText = "" Then Return DalreliaRTF.eRtfError.OK
		Dim lBlock As DalreliaRTF.rtfBlock
		Try
			'save the character properties to RtfBlock
			With lBlock
				.CharProp = mPropertyCharacter
				.DocProp = mPropertyDocument
				.ParaProp = mPropertyParagraph
				.SectionProp = mPropertySection
				.FontProp = mPropertyFont
				.ColorProp = mPropertyColor
				.DestinationState = mDestinationState
				.InternalState = mInternalState
				.Text = mBlockText
				' The block's format comes from mPropertyFont, not from the format that "\f"
				' picked into mRtfBlock.
				.Format = New cRichTextFormat(mPropertyFont.FontID, mPropertyFont.FontName,
							 mPropertyFont.FontSizePointsX2 / 2, RtfFontStyle())
				.RtfColor = New cRichTextColor(mPropertyColor.Red, mPropertyColor.Green,
									  mPropertyColor.Blue)
				' The block joins the line now being built; lines are closed only by line feeds
				' and by the end of parsing.
				mRtfLine.AddBlock(lBlock)
				mBlockText = ""
				mRtfBlockWritingText = False
			End With
			Return DalreliaRTF.eRtfError.OK
		Catch ex As Exception
			Debug.Print("rtfBlockSave Error: {0}", ex)
			Return DalreliaRTF.eRtfError.StackOverflow
		End Try
	End Function

	''' <summary>
	''' Handles one literal character according to the destination. Skipped destinations drop it,
	''' body text buffers it (a line feed closes the line), the font table builds up a name up to
	''' ";", and the colour table appends a colour at each ";". This also counts down binary mode.
	''' </summary>
	Private Function RtfParseChar(ch As Char) As DalreliaRTF.eRtfError
		' A Static local in an instance method persists per instance between calls, so a font name
		' can build up over many calls until its ";".
		Static sFont As String = ""
		Dim lError As DalreliaRTF.eRtfError
		' The count drops on every call, but only ends Binary mode. For example, after "\bin3" the
		' third character brings cbBin to 0 and the state returns to Normal.
		cbBin -= 1
		lError = DalreliaRTF.eRtfError.OK
		If ((mInternalState = DalreliaRTF.eRtfInternalState.Binary) And (cbBin <= 0)) Then
			mInternalState = DalreliaRTF.eRtfInternalState.Normal
		End If
		Select Case mDestinationState
			Case DalreliaRTF.eRtfDestinationState.Skip

			Case DalreliaRTF.eRtfDestinationState.Normal
				' A line feed closes the current line: pending text becomes a block and the
				' line joins RtfLines. Text after the last line feed joins RtfLines when
				' RtfParse reaches the end of the text.
				If ch = vbCr Then
				ElseIf ch = vbLf Then
					' A blank paragraph gives an empty line: in "a\par\par b" the second line feed
					' finds no text, so an empty line is added between "a" and "b".
					rtfBlockSave()
					RtfLines.Add(mRtfLine)
					mRtfLine = New cRichTextLine
					Return DalreliaRTF.eRtfError.OK
				End If

				mRtfBlockWritingText = True
				mBlockText = mBlockText + ch
			' Spaces after "\fcharset0" are consumed as the keyword delimiter, so "Arial;" sets
			' the name to "Arial".
			Case DalreliaRTF.eRtfDestinationState.FontTable
				If ch = ";" Then
					mPropertyFont.FontName = sFont
					sFont = ""
				Else
					sFont = sFont + ch
				End If
			' Characters other than ";" in the colour table are dropped; only the component
			' keywords carry values.
			Case DalreliaRTF.eRtfDestinationState.ColorTable
				If ch = ";" Then lError = RtfColorActionEnd()
			Case Else
		End Select
		Return lError
	End Function
	''' <summary>
	''' Passes letters, digits and whitespace to the current block and drops any other character,
	''' still returning OK.
	''' </summary>
	Private Function RtfPrintChar(ch As Char) As DalreliaRTF.eRtfError
		If Char.IsLetterOrDigit(ch) Or Char.IsWhiteSpace(ch) Then
			Return mRtfBlock.AddChar(ch)
		Else
			Return DalreliaRTF.eRtfError.OK
		End If
	End Function
	''' <summary>
	''' Draws each parsed line top to bottom, starting at the rectangle's top-left corner. Each line
	''' moves the next one down by the height from its own Size.
	''' </summary>
	Public Sub Draw(pG As System.Drawing.Graphics, pRectangle As Rectangle)
		If mRtfLines Is Nothing Then Exit Sub
		Dim lLineSize As Single
		Dim lYPos As Single
		Dim lXPos As Single = 0
		lYPos = pRectangle.Y
		lXPos = pRectangle.X
		' Each line gets the previous line drawn. mRtfPrevLine keeps the last line after the loop,
		' so the next Draw starts with it unless PrevLine is set first.
		For Each lLine As cRichTextLine In mRtfLines.RichTextLineList
			lLine.Draw(pG, lXPos, lYPos, pRectangle, mRtfPrevLine)
			lLineSize = lLine.Size(pG)
			lYPos += lLineSize
			mRtfPrevLine = lLine
		Next
	End Sub
	''' <summary>
	''' Lets callers read or reset the line that the next Draw will pass as the previous line.
	''' </summary>
	Property PrevLine As cRichTextLine
		Get
			Return mRtfPrevLine
		End Get
		Set(Value As cRichTextLine)
			mRtfPrevLine = Value
		End Set
	End Property
End Class
