' Describes how a clinic reference record maps onto the REFAGENCYCLINIC table. GetMappings builds
' a new FieldMappings, sets its table name, and adds one FieldMapping per property. Each
' FieldMapping pairs a property name with a column name, a flag, a type name, a DataType and a
' length. This mapping carries the address and contact columns that ClinicProgramReferenceMapping,
' which uses the same table, leaves out.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class ClinicProgramReferenceListItemMapping
        Inherits DataAccess.Base.MappingBase

        ''' <summary>
        ''' A new collection is built on every call, so a caller can change the returned mappings
        ''' without affecting later callers.
        ''' </summary>
        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "REFAGENCYCLINIC"

                ' Identifier is the only field tagged Key and the only one passed True as the
                ' third argument. Int32 fields use 0 as their length.
                .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.String, 50))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("City", "CITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("ContactName", "CONTACTNAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
                .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 100))
                .Add(New FieldMapping("ReferralState", "REFERRALSTATECD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("State", "STATECD", False, "String", DataType.String, 2))
                ' Both telephone columns are declared 10 characters long, so a ten-digit number
                ' fits only if it has no separators.
                .Add(New FieldMapping("Telephone1", "TELEPHONE1", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Telephone2", "TELEPHONE2", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Zip", "ZIPCODE", False, "String", DataType.String, 9))

            End With

            Return mappings
        End Function

    End Class

End Namespace
