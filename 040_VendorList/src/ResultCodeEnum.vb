''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of a window's result.
''' </summary>
Public Enum ResultCodeEnum
    ''' <summary>"You do not have permission to access {0}." ({0} is the window title.)</summary>
    LACK_PERMISSION_TO_WINDOW = 5108
End Enum
