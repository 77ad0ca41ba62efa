''' <summary>
''' Letter types (Letter.LetterType) of the application letters whose reply is awaited: the
''' applicant log shows their sent date and a due date 30 days later.
''' </summary>
Public Enum active_follow_up_occurence As Integer
    NO_RESPONSE_APPLICATION = VendorLetterTypeEnum.vltVendorApplication
    APPLICATION_SIGNATURE_REQUIRED = VendorLetterTypeEnum.vltDistrictApplication
    DECLARATION_OF_DOMICILE = VendorLetterTypeEnum.vltPharmacyApplication
    NO_RESPONSE_APPLICATION_NOTARIZING_AGENCY = VendorLetterTypeEnum.vltPharmacyChainApplication
End Enum
