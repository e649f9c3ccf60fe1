' Search options: where to search, whether found activities are selected or deselected, which
' field to match, which tab shows it, and how the search words combine.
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
    ''' What a search does with the activities it finds, stored in SettingsSearch (0 select, 1
    ''' deselect), with the eSearchResult values.
    ''' </summary>
    Public Enum eOutputCriteria As Integer
        SelectFoundList = eSearchResult.SearchSelect
        DeselectFoundList = eSearchResult.SearchDeSelect
    End Enum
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
    ''' <summary>
    ''' Same order and values as eSearchType, so each tab index equals its search type (WBS is 7 in
    ''' both).
    ''' </summary>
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

    ''' <summary>
    ''' The aliases repeat 0 all, 1 any and 2 in sequence.
    ''' </summary>
    Public Enum eSearchMethod As Integer
        ContainingAll
        ContainingAny
        InSequence
        SearchANDted = ContainingAll
        SearchORed = ContainingAny
        SearchInSequence = InSequence
    End Enum
End Namespace
