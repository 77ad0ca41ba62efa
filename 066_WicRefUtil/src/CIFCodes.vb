''' <summary>
''' Codes of the risk factor windows.
''' </summary>
Public Class CIFCodes

    ''' <summary>
    ''' Icons of WIC.Common.ResourceManager shown by the risk factor window.
    ''' </summary>
    Public Enum WICIcons
        WIC = Global.WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.WIC
    End Enum

End Class
