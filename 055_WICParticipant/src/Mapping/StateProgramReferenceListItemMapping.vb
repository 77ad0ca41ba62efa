' Maps referral agency list items to REFAGENCYSTATE, the same table StateProgramReferenceMapping
' uses, but with the full set of address and contact columns. Identifier, on REFAGENCYID, is the
' only entry passed True and is marked Not_Updated. Every other entry is a string with its own
' size, and no audit columns are mapped.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class StateProgramReferenceListItemMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings

        Dim map As New FieldMappings
        With map
            .TableName = "REFAGENCYSTATE"
            .Add(New FieldMapping("Identifier", "REFAGENCYID", True, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Not_Updated))
            .Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.String, 50))
            .Add(New FieldMapping("City", "CITY", False, "String", DataType.String, 30))
            .Add(New FieldMapping("ContactName", "CONTACTNAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.String, 50))
            .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 100))
            ' REFERRALSTATECD and STATECD are separate size-2 columns, mapped to the ReferralState
            ' and State properties respectively.
            .Add(New FieldMapping("ReferralState", "REFERRALSTATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("State", "STATECD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("Telephone1", "TELEPHONE1", False, "String", DataType.String, 10))
            .Add(New FieldMapping("Telephone2", "TELEPHONE2", False, "String", DataType.String, 10))
            .Add(New FieldMapping("Zip", "ZIPCODE", False, "String", DataType.String, 9))
        End With

        Return map
    End Function

End Class
End Namespace
