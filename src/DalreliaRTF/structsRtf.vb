' Serializable property records for an RTF reader: paragraph, character, font, color, section and
' document settings, plus the entries that describe a keyword and a property change. Lengths named
' Twips are in twentieths of a point, 1440 to the inch.
Namespace DalreliaRTF
    <Serializable()> Public Structure rtfParaProp
        Public IndentLeftTwips As Integer
        Public IndentRightTwips As Integer
        Public IndentFirstTwips As Integer
        Public Justification As eRtfJustification
    End Structure
    <Serializable()> Public Structure rtfCharProp
        Public Bold As Boolean
        Public Underline As Boolean
        Public Italic As Boolean
    End Structure
    <Serializable()> Public Structure rtfFontProp
        Public FontID As Integer
        Public FontName As String
        ''' <summary>
        ''' Font size in half points, so 24 means 12 pt.
        ''' </summary>
        Public FontSizePointsX2 As Integer
        Public FontCharSet As Integer
    End Structure
    <Serializable()> Public Structure rtfColorProp
        Public ColorID As Integer
        Public Red As Integer
        Public Green As Integer
        Public Blue As Integer
    End Structure
    <Serializable()> Public Structure rtfSectProp
        Public Columns As Integer
        Public BreakType As eRtfSectionBreak
        Public PageNumberXPosTwips As Integer
        Public PageNumberYPosTwips As Integer
        Public PageNumberFormat As eRtfPageNumberFormat
    End Structure
    <Serializable()> Public Structure rtfDocProp
        ''' <summary>
        ''' Worked example: 12240 by 15840 twips is an 8.5 by 11 inch page.
        ''' </summary>
        Public PageWidthTwips As Integer
        Public PageHeightTwips As Integer
        Public MarginLeftTwips As Integer
        Public MarginTopTwips As Integer
        Public MarginRightTwips As Integer
        Public MarginBottomTwips As Integer
        Public StartingPageNumberTwips As Integer
        Public FacingPageEnabled As Boolean
        Public Landscape As Boolean
    End Structure
    <Serializable()> Public Structure rtfProperty
        Public Size As eRtfPropertySize
        Public Type As eRtfPropertyType
        Public Field As Integer
    End Structure
    ''' <summary>
    ''' One keyword entry; KeyWordClass says whether it is a character, destination, property or
    ''' special keyword.
    ''' </summary>
    <Serializable()> Public Structure rtfSymbol
        Public KeyWord As String
        Public DefaultValue As Integer
        Public DefaultPass As Boolean
        Public KeyWordClass As eRtfClass
        Public Index As Integer
    End Structure

End Namespace
