''' <summary>
''' What frmSearchList looks up; the values are the search types its comment lists.
''' </summary>
Public Enum SearchCriteria As Short
    WorkOrder = 1
    Asset = 2
End Enum
