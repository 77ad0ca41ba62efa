''' <summary>
''' This enumeration is used to specify whether a State level function can be accessed 
''' by a role when at a certain level.  It can be used for screens or functionality.
''' </summary>
Public Enum UserRoleSecurityLevelEnum
    LocalAgency
    StateAgency
    ''' <summary>
    ''' Both means the function is open at either agency level.
    ''' </summary>
    Both
End Enum
