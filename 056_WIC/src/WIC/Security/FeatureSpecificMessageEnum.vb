' Numeric codes for two authorization messages, each value set explicitly.
Namespace WIC.Security
Public Enum FeatureSpecificMessageEnum
    CurrentUserNotAuthorized = 5109
    NotAuthorizedText = 5108
End Enum
End Namespace
