''' <summary>
''' Sort direction for listview column
''' </summary>    
Public Enum cSortDirection

    ''' <summary>Ascending</summary>        
    Ascending

    ''' <summary>Descending</summary>        
    Descending


End Enum
