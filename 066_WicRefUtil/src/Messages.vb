''' <summary>
''' Message numbers of WIC.Common.ResourceManager shown by the violation type window.
''' </summary>
Public Enum Messages
    ''' <summary>"You do not have permission to {0} {1}."</summary>
    UnauthorizedUseCaseAccessDenied = 5109
End Enum
