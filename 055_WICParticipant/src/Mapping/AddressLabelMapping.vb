' Builds the field layout for address-label rows from V_AddressLabels: state WIC id, household id,
' mailing address, city, state and zip, name parts, a one-character status, service site id and
' telephone number. GetMappings creates a new FieldMappings on every call, sets the view name and
' adds one entry per property, so no two callers share a collection.
Namespace Mapping
Public Class AddressLabelMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Shadows the inherited shared GetMappings, so callers must name AddressLabelMapping. A call
    ''' through MappingBase reaches the base version instead.
    ''' </summary>
    Public Shared Shadows Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim _Mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        With _Mappings
            .TableName = "V_AddressLabels"

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 8))
            ' HouseholdId is the only entry here without a length. The omitted optional argument
            ' takes its declared default.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar))

            ' Address, State, Zip and City map to the Mail* columns, and TelephoneNo maps to
            ' Telephone, so the property and column names differ for these entries.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address", "MailAddress", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("State", "MailState", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Zip", "MailZip", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 9))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "MailCity", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 30))


            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FirstName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 20))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LastName", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 25))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStatus", "WicStatus", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 3))

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TelephoneNo", "Telephone", False, "String", DRALENIA.BPDS.DataAccess.DataType.VarChar, 10))
        End With

        Return _Mappings

    End Function
End Class
End Namespace
