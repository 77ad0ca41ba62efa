Namespace WIC.Security
    ''' <summary>
    ''' Ordered so that a higher value grants more. altNone is 1, so the default value 0 matches no
    ''' member.
    ''' </summary>
    Public Enum AccessLevelTypeEnum
        altNone = 1
        altView = 2
        altAdd = 3
        altFull = 4
        ReadOnly_ = altView
    End Enum
End Namespace
