' Declares an empty abstract base class for data-access mapping types.
Namespace DataAccess.Base

Public MustInherit Class MappingBase
End Class

End Namespace
