Namespace DalreliaSearch
    Public Enum eSearchSource
        AllProjectActivities
        CurrentSelection
    End Enum
    Public Enum eSearchResult
        SearchSelect
        SearchDeSelect
    End Enum
    ''' <summary>
    ''' Same members in the same order as eSearchTabIndex, so a search type and its tab share one
    ''' value.
    ''' </summary>
    Public Enum eSearchType
        ActivityNumber
        ActivityName
        ActivityClass
        ActivityCode
        ActivityID
        BandName
        ResourceName
        WBS
    End Enum
    Public Enum eSearchTabIndex
        ActivityNumber
        ActivityName
        ActivityClass
        ActivityCode
        ActivityID
        BandName
        ResourceName
        WBS
    End Enum

    Public Enum eSearchMethod As Integer
        ContainingAll
        ContainingAny
        InSequence
    End Enum
End Namespace
