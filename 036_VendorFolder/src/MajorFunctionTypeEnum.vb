''' <summary>
''' Help topic numbers of the vendor folder's major functions: vendor management is the folder's
''' own topic, 50.
''' </summary>
Public Enum MajorFunctionTypeEnum
    VendorManagement = 50
End Enum
