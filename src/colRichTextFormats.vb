''' <summary>
''' The font table of an RTF text, keyed by font number: "\f2" looks up the format whose ID is 2.
''' </summary>
<Serializable()> Public Class colRichTextFormats
    Private mRichTextFormats As SortedList(Of Long, cRichTextFormat)
    Private mRichTextFormatList As IList(Of cRichTextFormat)

    Public Sub New()
        mRichTextFormats = New SortedList(Of Long, cRichTextFormat)
        mRichTextFormatList = mRichTextFormats.Values
    End Sub

    ''' <summary>
    ''' Each format is cloned and keeps its font number.
    ''' </summary>
    Public Function Clone() As colRichTextFormats
        Clone = New colRichTextFormats
        For Each lFormat As cRichTextFormat In mRichTextFormatList
            Clone.Add(lFormat.Clone)
        Next
    End Function

    ''' <summary>
    ''' Stores the format under its ID (the RTF font number). A later entry with the same number
    ''' replaces the earlier one. Returns the key used.
    ''' </summary>
    Public Function Add(ByVal Value As cRichTextFormat) As Long
        If mRichTextFormats.ContainsKey(Value.ID) Then mRichTextFormats.Remove(Value.ID)
        mRichTextFormats.Add(Value.ID, Value)
        Return Value.ID
    End Function

    ''' <summary>
    ''' The format for a font number, or Nothing when the font table has none.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pFontID As Long) As cRichTextFormat
        Get
            Dim lFormat As cRichTextFormat = Nothing
            If mRichTextFormats.TryGetValue(pFontID, lFormat) Then Return lFormat
            Return Nothing
        End Get
    End Property

End Class

''' <summary>
''' The colour table of an RTF text in table order: "\cf1" looks up the second entry, entry 0
''' being the first ";" of "{\colortbl ;...}".
''' </summary>
<Serializable()> Public Class colRichTextColors
    Private mRichTextColors As SortedList(Of Long, cRichTextColor)
    Private mRichTextColorList As IList(Of cRichTextColor)

    Public Sub New()
        mRichTextColors = New SortedList(Of Long, cRichTextColor)
        mRichTextColorList = mRichTextColors.Values
    End Sub

    ''' <summary>
    ''' Each colour is cloned and added in the same order, so it keeps its table index.
    ''' </summary>
    Public Function Clone() As colRichTextColors
        Clone = New colRichTextColors
        For Each lColor As cRichTextColor In mRichTextColorList
            Clone.Add(lColor.Clone)
        Next
    End Function

    ''' <summary>
    ''' Appends the colour at the next table index, which becomes its ID. Returns that index.
    ''' </summary>
    Public Function Add(ByVal Value As cRichTextColor) As Long
        Value.ID = mRichTextColors.Count
        mRichTextColors.Add(Value.ID, Value)
        Return Value.ID
    End Function

    ''' <summary>
    ''' The colour at a zero-based table index, or Nothing when the table is shorter.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndex As Long) As cRichTextColor
        Get
            Dim lColor As cRichTextColor = Nothing
            If mRichTextColors.TryGetValue(pIndex, lColor) Then Return lColor
            Return Nothing
        End Get
    End Property

End Class
