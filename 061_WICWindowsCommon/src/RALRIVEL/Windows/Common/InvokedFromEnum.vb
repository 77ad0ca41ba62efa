' A single-member enumeration whose only value is explicitly 1.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum InvokedFromEnum
    ifeSpecialFormulaExpiration = 1
End Enum
End Namespace
