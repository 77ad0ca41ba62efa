' Lists two credential kinds on an Integer base; zero matches neither named member.
Namespace WIC.Security
Public Enum SecurityCredentialsTypeEnum As Integer
    sctBasic = 1
    sctMacAddress = 2
End Enum
End Namespace
