' Builds the field map for the referrals view, pairing each property with its column name, type
' name, DataType and length in a freshly created FieldMappings. Six String and Date fields
' describe the agency, the site, the referred agency, the level and the date, and one Int32
' Quantity closes the list. Unlike WaitingPriorityListItemMapping, it has no AgencyName, no
' Priority and no totals.
Namespace Mapping

    ''' <summary>
    ''' Field map for the V_REFERRALS view. No entry has its third argument set to True.
    ''' </summary>
    Public Class WicReferralListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Like the other maps this is Shared and Shadows, so it is reached by naming
        ''' WicReferralListItemMapping, and each call returns a new collection.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                '------------------------------------------------------------------------------
                '   Initialize.
                '------------------------------------------------------------------------------
                .TableName = "V_REFERRALS"

                '------------------------------------------------------------------------------
                '   Add fields.
                '------------------------------------------------------------------------------
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgencyId", _
                                "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
                ' ClinicId and ClinicName read SERVICESITEID and SERVICESITENAME with the same 3
                ' and 50 widths as the waiting-list summary map, so the two maps stay aligned only
                ' if both are edited together.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicId", _
                                "SERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 3))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ClinicName", _
                                "SERVICESITENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferredAgency", _
                                "REFERREDAGENCY", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 50))
                ' The ReferralLevel property reads the column named REFERREDLEVEL, one character
                ' long.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralLevel", _
                                "REFERREDLEVEL", False, "String", DRALENIA.BPDS.DataAccess.DataType.String, 1))
                ' ReferralDate is a Date with length 0, the same length every Date and Int32 entry
                ' in these maps carries.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReferralDate", _
                                "REFERRALDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
                ' Quantity is the only ReadOnly field in this map.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Quantity", _
                                "QUANTITY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ReadOnly))
            End With
            Return mappings
        End Function

    End Class
End Namespace
