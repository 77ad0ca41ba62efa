''' <summary>
''' Icon numbers of WIC.Common.ResourceManager.GetIcon for the Financial Management windows.
''' </summary>
Public Enum ApplicationIconEnum
    FinancialManagementSystem = 4126
End Enum
