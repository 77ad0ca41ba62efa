''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages of the document upload.
''' </summary>
Public Enum ResourceMessageEnum
    ''' <summary>"{0} is required."</summary>
    IsRequired = 33105
    ''' <summary>"The document file was not found."</summary>
    DocumentFileNotFound = 33106
    ''' <summary>"The file name must include an extension."</summary>
    DocumentTypeInvalid = 10626
    ''' <summary>"The file type of {0} is not allowed."</summary>
    DocumentTypeNotMatch = 10627
    ''' <summary>"The file cannot be {0} because it is larger than {1} bytes. Please choose a smaller file to {2}."</summary>
    FileSizeTooLarge = 10643
End Enum
