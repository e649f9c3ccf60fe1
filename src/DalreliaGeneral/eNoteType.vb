Namespace DalreliaGeneral
    ''' <summary>
    ''' ChartNote is 0, so an unset note type reads as a chart note.
    ''' </summary>
    Public Enum eNoteType As Integer
        ChartNote
        ChartNoteRTF
        BandNote
        BandName
        TaskNote
        TaskName
        MarkerNote
        ClassLegend
        MileStoneName
        ResourceName
        ResourceLegend
        ChartRTFNote = ChartNoteRTF
        MarkerLineNote = MarkerNote
        ''' <summary>
        ''' The two legend kinds, which cPropertiesTextBox gives the legend defaults.
        ''' </summary>
        LegendNote = ClassLegend
        SummaryMarkerNote = ResourceLegend
    End Enum
End Namespace
