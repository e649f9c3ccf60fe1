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
    End Enum
End Namespace
